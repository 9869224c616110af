''' <summary>
''' Drives MainForm through its own handlers. Under Mono each "C:\WINDOWS\Temp\..." path is a flat
''' name in the current directory, so every test works in a fresh scratch folder.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private Const Visual As String = "C:\WINDOWS\Temp\visual"
    ''' <summary>
    ''' A random folder under the temp path, made current in New and deleted with everything in it
    ''' by Dispose.
    ''' </summary>
    Private ReadOnly scratch As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As MainForm

    Public Sub New()
        Directory.CreateDirectory(scratch)
        ' The directory is switched before MainForm is built, so every relative name the form
        ' resolves lands in this test's scratch folder.
        Environment.CurrentDirectory = scratch
        form = New MainForm()
        ' Show raises the form's Load event, so whatever its Load handlers do has already happened
        ' when a test starts.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is disposed before the folder is deleted.
        form.Dispose()
        Directory.Delete(scratch, True)
    End Sub

    ''' <summary>
    ''' Same arithmetic as ControlLayoutHelper.ToPixels: on a 1920 by 1040 working area, Pixels(13,
    ''' 35, 1, 24) gives x 19 (19.2), y 250 (249.6), width 250 (249.6) and height 364.
    ''' </summary>
    Private Shared Function Pixels(ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double) As Rectangle
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Return New Rectangle(CInt(area.Width * x / 100), CInt(area.Height * y / 100), CInt(area.Width * w / 100), CInt(area.Height * h / 100))
    End Function

    <Fact>
    Public Sub Start_MakesTheWorkingFoldersCopiesTheSupportFilesAndLaysTheFormOverTheScreen()
        ' The empty name checks the visual folder itself, before its five subfolders.
        For Each folder As String In {"", "\svmpat", "\svmfinal", "\svmre", "\svmfinal1", "\final"}
            Assert.True(Directory.Exists(Visual & folder), Visual & folder)
        Next
        For Each name As String In {"man.png", "pic.png", "Man_position_lowercase.txt"}
            ' Each support file must match the copy next to the executable byte for byte.
            Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, name)), File.ReadAllBytes(Visual & "\" & name))
        Next

        Dim form96 As Rectangle = Pixels(100, 96, 0, 0)
        ' Only a form is shifted by the working area's origin, as Set_Object does, so the expected
        ' rectangle is moved the same way.
        form96.Offset(Screen.PrimaryScreen.WorkingArea.Location)
        Assert.Equal(form96, form.Bounds)
        ' Nested numbers are percentages of the screen, not of the parent.
        Assert.Equal(Pixels(79, 52, 0, 0), form.wbcontact.Bounds)
        Assert.Equal(Pixels(38, 3, 31, 1), form.tlpfooter.Bounds)

        ' The links stand in the designer's order, each below the last and inside the box.
        Dim box As GroupBox = form.gbintlnk
        ' Lets queued window messages be handled before the box bounds and its display rectangle
        ' are read.
        Application.DoEvents()
        Assert.Equal(Pixels(13, 35, 1, 24), box.Bounds)
        ' Starting at the top of the display area means the first link may not overlap the
        ' caption, and each later link may not overlap the one above it.
        Dim bottom As Integer = box.DisplayRectangle.Top
        For Each link As LinkLabel In {form.lnklblhome, form.lnklblabout, form.lnklblsubmit, form.lnklblcontact, form.lnklblteam, form.lnklblsmt, form.lnklblhelp}
            Assert.True(link.Top >= bottom, link.Text)
            ' Link coordinates are relative to the box, so they are compared with its own width
            ' and height.
            Assert.True(link.Right <= box.Width AndAlso link.Bottom <= box.Height, link.Text)
            bottom = link.Bottom
        Next
    End Sub

    ' A LinkLabel has no PerformClick: its protected OnLinkClicked raises LinkClicked.
    Private Shared Sub Raise(ByVal link As LinkLabel)
        ' Links(0) is the single link a LinkLabel holds by default over its whole text.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ' Submits through the Submit page and returns the lines of complete.txt.
    Private Function Submit(ByVal fasta As String, ByVal threshold As String) As String()
        ' Opening the Submit page first puts the form in the state a user would be in before
        ' typing.
        Raise(form.lnklblsubmit)
        form.TextBox1.Text = fasta
        form.ComboBox1.Text = threshold
        form.Button3.PerformClick()
        ' Dropping carriage returns and splitting on line feeds reads either line ending alike; a
        ' trailing line break leaves a last empty entry.
        Return File.ReadAllText("C:\WINDOWS\Temp\complete.txt").Replace(vbCr, "").Split(ControlChars.Lf)
    End Function

    <Fact>
    Public Sub Submit_ReportsEachRecordInOrderWithEveryResidueScoredAndLabelledByTheThreshold()
        ' The first header expects "|" to become "_", spaces to go, and a cut to ten characters:
        ' ">SP|P1 FIRST CHAIN" gives ">SP_P1FIRS"; its sequence is split over two lines that must
        ' join into 16 residues.
        Dim fasta As String = ">SP|P1 FIRST CHAIN" & vbCrLf & "MKVLAAGDNWY" & vbCrLf & "QERTH" & vbCrLf & ">SEQ2" & vbCrLf & "ACDEFGHIKLMNPQRSTVWY"
        Dim report() As String = Submit(fasta, "-0.5")
        Dim labels As New HashSet(Of String)
        Dim line As Integer = 0
        For Each record In {Tuple.Create(">SP_P1FIRS", "MKVLAAGDNWYQERTH"), Tuple.Create(">SEQ2", "ACDEFGHIKLMNPQRSTVWY")}
            Dim sequence As String = record.Item2
            Assert.Equal("Header: " & record.Item1 & "       Length: " & sequence.Length, report(line))
            Assert.Equal(sequence, report(line + 1))
            Dim marker As String = report(line + 2)
            Assert.Equal(sequence.Length, marker.Length)
            For i As Integer = 0 To sequence.Length - 1
                ' A row is position, residue, score and label, separated by five spaces.
                Dim row() As String = report(line + 3 + i).Split(New String() {"     "}, StringSplitOptions.None)
                ' A score equal to the threshold counts as not interacting and gets a space in the
                ' marker line; any higher score gets "#".
                Dim notInteracting As Boolean = Double.Parse(row(2)) <= -0.5
                Assert.Equal({(i + 1).ToString(), sequence(i).ToString(), If(notInteracting, "Not interacting", "interacting")}, {row(0), row(1), row(3)})
                Assert.Equal(If(notInteracting, " "c, "#"c), marker(i))
                labels.Add(row(3))
            Next
            Assert.Equal("", report(line + 3 + sequence.Length))
            line += sequence.Length + 4
        Next
        ' Both labels must appear, or the threshold checks above would pass without testing the
        ' split.
        Assert.Equal(2, labels.Count)
        Assert.All(report.Skip(line), Sub(rest) Assert.Equal("", rest))

        ' Empty lines between and after the records change nothing, nor does a culture with a decimal comma.
        Assert.Equal(report, Submit(fasta.Replace(vbCrLf & ">", vbCrLf & vbCrLf & ">") & vbCrLf & vbCrLf, "-0.5"))
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' A German culture writes decimals with a comma, so any parse or format that follows the
        ' current culture would change the report.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal(report, Submit(fasta, "-0.5"))
        Finally
            ' Restores the culture so later code on this thread is unaffected.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub Submit_AThresholdAboveEveryScoreLeavesNoResidueInteractingAndAnEmptyBoxLeavesAnEmptyReport()
        ' With no score above 100, the marker line is 16 spaces.
        Dim report() As String = Submit(">SEQ" & vbCrLf & "MKVLAAGDNWYQERTH", "100")
        Assert.Equal(New String(" "c, 16), report(2))
        Assert.All(report.Skip(3).Take(16), Sub(row) Assert.EndsWith("     Not interacting", row))

        ' An empty box leaves complete.txt empty, which splits into one empty entry.
        Assert.Equal({""}, Submit("", "-0.7"))
    End Sub

    <Fact>
    Public Sub Pages_EachLinkAndItsFooterTwinSetTheTitleAndShowTheBrowserOrTheSubmissionPanel()
        ' Each main link and its footer twin must give the same title; lnklblabout is listed
        ' alone.
        Dim pages As New List(Of Tuple(Of LinkLabel, String)) From {
            Tuple.Create(form.lnklblhome, "About PreMieR"), Tuple.Create(form.lnklblfothom, "About PreMieR"),
            Tuple.Create(form.lnklblabout, "About"),
            Tuple.Create(form.lnklblsubmit, "PreMieR : Submission Page"), Tuple.Create(form.lnklblfotsub, "PreMieR : Submission Page"),
            Tuple.Create(form.lnklblcontact, "Contact"), Tuple.Create(form.lnklblfotcnt, "Contact"),
            Tuple.Create(form.lnklblteam, "Team Members"), Tuple.Create(form.lnklblfottem, "Team Members"),
            Tuple.Create(form.lnklblsmt, "Supplimentary"), Tuple.Create(form.lnklblfotsmy, "Supplimentary"),
            Tuple.Create(form.lnklblhelp, "Help"), Tuple.Create(form.lnklblfothlp, "Help")}
        For Each page In pages
            ' Only the Submission page shows the panel; every other page shows the browser.
            Dim submit As Boolean = page.Item2.EndsWith("Submission Page")
            ' Each link starts from a blank title and the opposite of the area it should show.
            form.lblcontact.Text = ""
            form.wbcontact.Visible = submit
            form.pnlsubmit.Visible = Not submit
            Raise(page.Item1)
            Assert.Equal(page.Item2, form.lblcontact.Text)
            Assert.Equal({Not submit, submit}, {form.wbcontact.Visible, form.pnlsubmit.Visible})
        Next
    End Sub

    <Fact>
    Public Sub InputSeq_FillsTheSequenceBoxWithTheChosenFile()
        Dim input As String = Path.Combine(scratch, "input.txt")
        File.WriteAllText(input, ">SEQ1" & vbCrLf & "MKVLAAGDNWY")
        Raise(form.lnklblsubmit)
        ' As a user would: the path typed into the focused box of the open dialog, then Enter there and
        ' in the message box that follows.
        Using timer As New Timer With {.Interval = 500}
            AddHandler timer.Tick, Sub()
                                       ' Until the dialog opens, the last open form is the main
                                       ' form and the tick does nothing.
                                       Dim dialog As Form = Application.OpenForms.Cast(Of Form).Last()
                                       If dialog Is form Then Return
                                       ' The path is typed only where a combo box has focus; the
                                       ' message box that follows has none, so there only its
                                       ' accept button is pressed.
                                       If TypeOf dialog.ActiveControl Is ComboBox Then dialog.ActiveControl.Text = input
                                       ' BeginInvoke queues the click on the dialog's thread, so
                                       ' the Tick handler returns first.
                                       dialog.BeginInvoke(New Action(AddressOf CType(dialog.AcceptButton, Button).PerformClick))
                                   End Sub
            ' The timer starts before the click because Button2's handler blocks in modal dialogs;
            ' their message loops keep the timer ticking.
            timer.Start()
            form.Button2.PerformClick()
        End Using
        ' The file text, line break included, must arrive unchanged.
        Assert.Equal(">SEQ1" & vbCrLf & "MKVLAAGDNWY", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Closing_RemovesTheWorkingFolderAndKeepsTheReport()
        ' An empty submission is enough to create complete.txt.
        Submit("", "-0.7")
        form.Close()
        Assert.False(Directory.Exists(Visual))
        ' complete.txt lies beside the visual folder, not inside it, so removing the folder leaves
        ' it.
        Assert.True(File.Exists("C:\WINDOWS\Temp\complete.txt"))
    End Sub
End Class
