Imports System.Reflection

''' <summary>
''' Drives MainForm through its own handlers. Under Mono each "C:\WINDOWS\Temp\..." path is a flat
''' name in the current directory, so every test works in a fresh scratch folder.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private Const Visual As String = "C:\WINDOWS\Temp\visual"
    Private ReadOnly scratch As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As MainForm

    Public Sub New()
        Directory.CreateDirectory(scratch)
        Environment.CurrentDirectory = scratch
        form = New MainForm()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(scratch, True)
    End Sub

    Private Shared Function Pixels(ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double) As Rectangle
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Return New Rectangle(CInt(area.Width * x / 100), CInt(area.Height * y / 100), CInt(area.Width * w / 100), CInt(area.Height * h / 100))
    End Function

    <Fact>
    Public Sub Start_MakesTheWorkingFoldersCopiesTheSupportFilesAndLaysTheFormOverTheScreen()
        For Each folder As String In {"", "\svmpat", "\svmfinal", "\svmre", "\svmfinal1", "\final"}
            Assert.True(Directory.Exists(Visual & folder), Visual & folder)
        Next
        For Each name As String In {"man.png", "pic.png", "Man_position_lowercase.txt"}
            Assert.Equal(File.ReadAllBytes(Path.Combine(Application.StartupPath, name)), File.ReadAllBytes(Visual & "\" & name))
        Next

        Dim form96 As Rectangle = Pixels(100, 96, 0, 0)
        form96.Offset(Screen.PrimaryScreen.WorkingArea.Location)
        Assert.Equal(form96, form.Bounds)
        ' Nested numbers are percentages of the screen, not of the parent.
        Assert.Equal(Pixels(79, 52, 0, 0), form.wbcontact.Bounds)
        Assert.Equal(Pixels(38, 3, 31, 1), form.tlpfooter.Bounds)

        ' The links stand in the designer's order, each below the last and inside the box.
        Dim box As GroupBox = form.gbintlnk
        Dim bottom As Integer = box.DisplayRectangle.Top
        For Each link As LinkLabel In {form.lnklblhome, form.lnklblabout, form.lnklblsubmit, form.lnklblcontact, form.lnklblteam, form.lnklblsmt, form.lnklblhelp}
            Assert.True(link.Top >= bottom, link.Text)
            Assert.True(link.Right <= box.Width AndAlso link.Bottom <= box.Height, link.Text)
            bottom = link.Bottom
        Next
    End Sub
End Class
