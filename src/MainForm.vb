' A Windows form that shows fixed information pages and also runs a per-residue prediction over
' protein sequences given as FASTA text. Loading the form rebuilds a working folder under the
' Windows temp directory and copies the images and the dataset that the pages refer to. Closing
' the form deletes that folder again. The link handlers swap a shared browser control and a
' submission panel, so the two take turns in the same area. On submit, the text in TextBox1 passes
' through a chain of files: one-line records, 23-character windows, composition percentages, SVM
' input per record, external svm_classify runs, thresholded labels, and finally a combined report
' opened in Notepad. Each stage reads what the previous stage wrote, so the stages must run in the
' order given.
Imports System.Text.RegularExpressions

Public Class MainForm

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Creates the working folders under C:\WINDOWS\Temp\visual, copies the support files there and lays out the controls of the form.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Removing a leftover folder first means every run starts with empty working folders. As a
        ' result, stage files from an earlier session cannot mix with new ones before MkDir
        ' recreates the tree.
        If My.Computer.FileSystem.DirectoryExists("C:\WINDOWS\Temp\visual") Then
            My.Computer.FileSystem.DeleteDirectory("C:\WINDOWS\Temp\visual", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Else
        End If
        ' In pipeline order, the subfolders hold the SVM input per record (svmpat), one residue
        ' letter per line (svmfinal), classifier scores (svmre), interaction labels (svmfinal1)
        ' and the finished report per record (final).
        MkDir("C:\WINDOWS\Temp\visual")
        MkDir("C:\WINDOWS\Temp\visual\svmpat")
        MkDir("C:\WINDOWS\Temp\visual\svmfinal")
        MkDir("C:\WINDOWS\Temp\visual\svmre")
        MkDir("C:\WINDOWS\Temp\visual\svmfinal1")
        MkDir("C:\WINDOWS\Temp\visual\final")

        Dim mcl As New ControlLayoutHelper
        Dim exeFolder As String
        exeFolder = Application.StartupPath  ' Directory that holds the .exe and its support files
        ' The pages refer to these copies by absolute path: the home, start and about pages use
        ' the images, and the supplementary page uses the dataset. The copies must therefore exist
        ' before any of those pages is shown.
        System.IO.File.Copy(exeFolder + "/man.png", "C:\WINDOWS\Temp\visual\man.png", True)
        System.IO.File.Copy(exeFolder + "/pic.png", "C:\WINDOWS\Temp\visual\pic.png", True)
        System.IO.File.Copy(exeFolder + "/Man_position_lowercase.txt", "C:\WINDOWS\Temp\visual\Man_position_lowercase.txt", True)

        ' Layout is handed to ControlLayoutHelper, which receives either a control or the name of
        ' a child of the parent passed in, together with numeric placement values.
        mcl.Set_Object(Me, 100, 96, 0, 0)
        mcl.Set_ChildObject(Me, "pnlhad", 100, 20, 0, 0)
        mcl.Set_ChildObject(Me.pnlhad, "lblhadtit", 40, 10, 8, 8)
        mcl.Set_Parent_n_ChildObject(Me.gbintlnk, 13, 35, 1, 24, 8, 4, 9, 1)
        mcl.Set_Parent_n_ChildObject(Me.gbextlnk, 13, 22, 1, 63, 8, 4, 9, 1)
        mcl.Set_ChildObject(Me, "wbtit", 83, 5, 16, 22)
        mcl.Set_ChildObject(Me, "tlpcontact", 80, 58, 16, 28)
        mcl.Set_ChildObject(Me.tlpcontact, "lblcontact", 79, 4, 1, 1)
        mcl.Set_ChildObject(Me.tlpcontact, "pnlmain", 79, 62, 0, 0)
        mcl.Set_ChildObject(Me.pnlmain, "wbcontact", 79, 52, 0, 0)
        mcl.Set_ChildObject(Me.pnlmain, "pnlsubmit", 79, 48, 0, 0)


        mcl.Set_ChildObject(Me, "pnlfot", 100, 5, 0, 86)
        mcl.Set_ChildObject(Me.pnlfot, "tlpfooter", 38, 3, 31, 1)

        ' The start page shows the home text with pic.png, while Call_Home shows the same text
        ' with man.png.
        wbcontact.DocumentText = "<html><body bgcolor='#D8E4F8' style='color:Black;' ><div align='justify'> <tr><td> <b>PreMieR: Prediction of Mannose Interacting Residue</b><br/>PreMieR is a software specially trained for the identification of mannose interacting residues (MIRs).These MIRs helps in recognition of pathogens from their surface sugar like mannose. In this diagram we have tried to show interaction between mannose and protein complex with their interactiong residues.<br/> <img src=C:\windows\temp\visual\pic.png></td></tr> </div>  </body></html>"
        wbtit.DocumentText = "<html><body bgcolor='#D8E4F8' style='border:2px;font-size:30px; font-weight:bold;font-family:Monotype Corsiva; color:ForestGreen; margin-top:auto;'><marquee behavior='ALTERNATE' scrollamount='2'>Welcome to PreMieR: Prediction of Mannose Interacting Residue</marquee></body></html>"

    End Sub
    ''' <summary>
    ''' Shows the description of the software.
    ''' </summary>
    Private Sub lnklblhome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblhome.LinkClicked
        Call_Home()
    End Sub
    ''' <summary>
    ''' Shows the contact information.
    ''' </summary>
    Private Sub lnklblcontact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblcontact.LinkClicked
        Call_Contact()

    End Sub
    ''' <summary>
    ''' Shows the names and titles of the team.
    ''' </summary>
    Private Sub lnklblteam_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblteam.LinkClicked
        Call_Team()

    End Sub
    ''' <summary>
    ''' Shows the description of the dataset with a link to it.
    ''' </summary>
    Private Sub lnklblsmt_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblsmt.LinkClicked
        Call_Supplimentary()
    End Sub


    Private Sub lnklblhelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblhelp.LinkClicked

        Call_Help()

    End Sub

    Private Sub lnklblraghav_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblraghav.LinkClicked
        ' Process.Start hands the web address to the shell, which opens it in the default browser.
        ' The three handlers below work the same way.
        System.Diagnostics.Process.Start("http://www.biolab.example/lab-head/")
    End Sub

    Private Sub lnklblbic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblbic.LinkClicked
        System.Diagnostics.Process.Start("http://www.biolab.example/cbu/")
    End Sub

    Private Sub lnklblcrdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblcrdd.LinkClicked
        System.Diagnostics.Process.Start("http://www.compbio-portal.example/")
    End Sub

    Private Sub lnklblimtech_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblimtech.LinkClicked
        System.Diagnostics.Process.Start("http://www.biolab.example/")
    End Sub


    ''' <summary>
    ''' This footer link shares Call_Home with the header home link. Likewise, each footer link
    ''' below shares its Call_ method with the matching header link.
    ''' </summary>
    Private Sub lnklblfothom_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfothom.LinkClicked

        Call_Home()

    End Sub


    ''' <summary>
    ''' Every page method except Call_Submit follows the same steps: it sets the title label, writes
    ''' fixed HTML into wbcontact, shows wbcontact and hides pnlsubmit. Both controls sit in
    ''' pnlmain, so this pairing decides which of the two fills the page.
    ''' </summary>
    Private Sub Call_Home()
        lblcontact.Text = "About PreMieR"
        wbcontact.DocumentText = "<html><body bgcolor='#D8E4F8' style='color:Black;' ><div align='justify'> <tr><td> <b>PreMieR: Prediction of Mannose Interacting Residue</b><br/>PreMieR is a software specially trained for the identification of mannose interacting residues (MIRs).These MIRs helps in recognition of pathogens from their surface sugar like mannose. In this diagram we have tried to show interaction between mannose and protein complex with their interactiong residues.<br/> <img src=C:\windows\temp\visual\man.png></td></tr> </div>  </body></html>"
        wbcontact.Visible = True
        pnlsubmit.Visible = False
    End Sub


    ''' <summary>
    ''' Submission reverses the swap: the browser is hidden and the input panel is shown in its
    ''' place.
    ''' </summary>
    Private Sub Call_Submit()
        lblcontact.Text = "PreMieR : Submission Page"
        wbcontact.Visible = False
        pnlsubmit.Visible = True
    End Sub


    Private Sub Call_Contact()

        lblcontact.Text = "Contact"
        wbcontact.DocumentText = "<html><body bgcolor='' style='color:Black;background-color:#D8E4F8;'><center> <table cellpadding='0' cellspacing='0' style='text-align: left'>    <tr>            <td>                  Dr. Alex Morgan,<br/>Head & Co-ordinator, <br />Computational Biology Unit,<br />Northfield Biosciences Lab,<br />12 Example Road, Springfield,<br />               PIN-000000<br /><br /><b>Phone:</b>                 +00-0000-000001,<br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; +00-0000-000002<br />                <br /><b>Fax:</b>&nbsp;&nbsp;&nbsp;&nbsp; +00-0000-000003,<br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; +00-0000-000004<br />                <br /><b>E-mail:</b>&nbsp;<a href='mailto:lab.head@biolab.example'>lab.head@biolab.example</a>,<br /> &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<a href='mailto:alex.morgan@mail.example'>alex.morgan@mail.example</a>,<br /> &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<a href='mailto:a.morgan@mail.example'>a.morgan@mail.example</a><br />                <br /> <b>Web:</b><a href=javascript:void(window.open('http://www.biolab.example/lab-head'));> www.biolab.example/lab-head</a> </td>        </tr>    </table>    </center> </body></html>"
        wbcontact.Visible = True
        pnlsubmit.Visible = False
    End Sub


    Private Sub Call_Team()
        lblcontact.Text = "Team Members"
        wbcontact.DocumentText = "<html><body bgcolor='' style='color:Black;background-color:#D8E4F8;'><center>  <table cellpadding='0' cellspacing='0' style='text-align:center'>        <tr>            <td>                         1- <b>Dr. Alex Morgan</b><br />Scientist and Head<br />Computational Biology Unit<br />Northfield Biosciences Lab<br />12 Example Road, Springfield-000000<br /><a href='mailto:lab.head@biolab.example'>lab.head@biolab.example</a><br /><br /></td> </tr>   </table></center></body></html>"

        wbcontact.Visible = True
        pnlsubmit.Visible = False
    End Sub

    Private Sub Call_Supplimentary()
        lblcontact.Text = "Supplimentary"
        ' The dataset anchor points at the copy made in MainForm_Load, so it resolves only while
        ' the working folder exists.
        wbcontact.DocumentText = "<html><body bgcolor='' style='color:Black;background-color:#D8E4F8;'><center>  <table cellpadding='0' cellspacing='0' style='text-align:center'><tr><td> <h2><strong>Dataset Of PreMieR:</strong></h2>  <p>Mannose interacting data used here were taken from the PDB database. Data contains a total 120 protein chain. For interacting dataset we find the list of Mannose interacting residue using Ligand Protein Contact (LPC) and convert it into lowercase while non-interacting residues are in uppercase. To download data right click and save as target.</p><br><a style='color: #800000' href='C:\WINDOWS\Temp\visual\Man_position_lowercase.txt'>****PreMieR Dataset****</a><br></td> </tr></table></center></body></html>"
        wbcontact.Visible = True
        pnlsubmit.Visible = False

    End Sub

    Private Sub Call_Help()
        lblcontact.Text = "Help"
        wbcontact.DocumentText = "<html><body bgcolor='' style='color:Black;background-color:#D8E4F8;'><center>  <table cellpadding='0' cellspacing='0' style='text-align:center'><tr><td>  <h2><strong>Protein Sequence:</strong></h2>    <p>Protein sequence(s) can be pasted directly in the box  provided only in fasta format. Input can also be given from the file by using  'Input seq' button. Ideally the input should only be from one source either  through box or file but not both.</p><h2><strong>Prediction Approach:</strong></h2>    <p>User can use only one terminus method (composition profile ) in SVM for their prediction at a time. Server also provides a number of options including selection of threshold for SVM and selection of the different terminals.</p>  PreMieR is a software specially trained for the Mannose interacting residues. The prediction is based on the basis of binary pattern of 23 window motif of amino acid sequence by using support vector machines (SVM). The prediction result will be displayed in a text file.</td> </tr></table></center></body></html>"
        wbcontact.Visible = True
        pnlsubmit.Visible = False

    End Sub


    ''' <summary>
    ''' Only lnklblabout reaches this page. Its image is the pic.png copied at load.
    ''' </summary>
    Private Sub Call_About()
        lblcontact.Text = "About"
        wbcontact.DocumentText = "<html><body bgcolor='' style='color:Black;background-color:#D8E4F8;'><center>  <table cellpadding='0' cellspacing='0' style='text-align:center'><tr><td>The mannose binding proteins (MBP) also called mannose binding lectin(MBL) play a vital role in living organisms.These MBL mediates innate immune function including activation of lactin complement pathway,by binding to Mannose on the surface of wide range of pathgens(viruses, bacteria, fungi, protozoa).One of the important questions to understand the function of MBL, as 'recognition' molecule is how MBP distinguish their target (pathogen)from nontarget in vivo.MBP have some interacting residues termed as Mannose Interacting residues (MIRs),which helps in recognizition of pathogens from their surface sugar like mannose,which are absent from mammalian cell surface. Understanding of mannose binding specificity of an MBP can be another way to identify mannose interacting residues in unknown protein, which helps in recognision of pathogen.Thus, the identification of MIRs is a major challenge in the field of molecular recognition.Thus, the development of computational method for predicting MIR in a protein from its amino acid sequence is important for better understanding the function and mechanism of these MBP.<br>PreMieR is a web-server specially trained for the identification of mannose interacting residues. The prediction is based on the basis of composition pattern of 23 window motif of amino acid sequence by using support vector machines(SVM). The prediction result will be displayed on web browser.Our model predict mannose interacting residues with very high accuracy. During our study we may achieved maximum accuracy 89% using composition based model.We developed user friendly webserver where user can submit there sequence (directly paste sequence in box ) and select the option for binary pattern,composition pattern, hybrid and threshold. After some time result will dispalyed on the terminal.</td><br> </tr><tr> <td align ='middle'/><img src='C:\windows\temp\visual\pic.png' width='600' height='250' alt='mitochondria' /> </td> </tr></table></center></body></html>"
        wbcontact.Visible = True
        pnlsubmit.Visible = False

    End Sub


    Private Sub lnklblfotcnt_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfotcnt.LinkClicked
        Call_Contact()
    End Sub

    Private Sub lnklblfotsub_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfotsub.LinkClicked
        Call_Submit()
    End Sub

    Private Sub lnklblfottem_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfottem.LinkClicked

        Call_Team()

    End Sub

    Private Sub lnklblfotsmy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfotsmy.LinkClicked
        Call_Supplimentary()

    End Sub

    Private Sub lnklblfothlp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblfothlp.LinkClicked
        Call_Help()
    End Sub

    Private Sub lnklblsubmit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblsubmit.LinkClicked
        Call_Submit()
    End Sub

    Private Sub lnklblabout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblabout.LinkClicked
        Call_About()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A file picked here also leaves its name in OpenFileDialog1.FileName. Button3_Click
        ' checks that name before it converts the input.
        OpenFileDialog1.InitialDirectory = "C:\My Documents"
        OpenFileDialog1.Filter = "Text File|*.txt"

        ' On cancel nothing changes, and any FileName kept from an earlier pick stays set.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        Dim tr As System.IO.TextReader
        ' The whole file replaces the box text, so the user can still edit it. Button3_Click reads
        ' the box, not the file.
        tr = System.IO.File.OpenText(OpenFileDialog1.FileName)
        Dim ts As String = tr.ReadToEnd
        tr.Close()
        TextBox1.Text = ts

        MessageBox.Show(Application.ProductName)
    End Sub


    ''' <summary>
    ''' Runs the whole prediction for the sequences in TextBox1. Each stage writes files under the
    ''' working folder that the next stage reads, and the splash stays visible until the reports are
    ''' built.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim splash As SplashScreen1 = New SplashScreen1
        splash.Show()
        Dim objSWRitter As System.IO.StreamWriter
        Dim exeFolder As String
        exeFolder = Application.StartupPath
        ' The text in the box, not the picked file, is what gets analysed from here on.
        objSWRitter = New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\seq.txt")
        objSWRitter.Write(TextBox1.Text)
        objSWRitter.Close()
        ' The classifier and its model are copied next to the other working files, so the command
        ' line further down can use fixed paths.
        System.IO.File.Copy(exeFolder + "/svm_classify.exe", "C:\WINDOWS\Temp\visual\svm_classify.exe", True)
        System.IO.File.Copy(exeFolder + "/model_comp.txt", "C:\WINDOWS\Temp\visual\model_comp.txt", True)
        ' Conversion runs only after a file has been chosen through Button2. Otherwise the user
        ' sees a message, and the later stages read whatever seqsfasta.txt holds.
        If OpenFileDialog1.FileName <> "" Then

            Dim myfile1 As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\seq.txt")
            Dim writer2 As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\seqsfasta.txt")
            Dim line As String = ""
            Dim count As Integer = 0
            ' Each record becomes one line: the header, then ' ##', then all of its sequence lines
            ' joined without breaks. For example, '>sp|P1 2|ABCDEF' followed by the lines 'MKV'
            ' and 'LLA' gives '>sp_P12_AB ##MKVLLA'.
            While myfile1.Peek <> -1
                line = myfile1.ReadLine
                ' An empty line, between records or at the end, is not a header and adds nothing.
                If line.StartsWith(">") Then
                    ' A line break is written before every header except the first. The file
                    ' therefore has no empty first line and ends without a break.
                    If count <> 0 Then
                        writer2.WriteLine()
                    End If
                    line = line.Replace("|", "_")
                    line = line.Replace(" ", "")
                    ' The header, including its '>', is cut to 10 characters. When the line is
                    ' later split on '#', this leaves the header plus a trailing space at index 0,
                    ' an empty piece at index 1 and the sequence at index 2. This holds as long as
                    ' the header itself contains no '#'.
                    If line.Length > 10 Then
                        line = line.Substring(0, 10) + " ##"
                    Else
                        line = line + " ##"
                    End If
                    writer2.Write(line)
                    count = count + 1
                Else
                    writer2.Write(line)
                End If
            End While
            myfile1.Close()
            myfile1.Dispose()
            writer2.Close()
            writer2.Dispose()
        Else
            MessageBox.Show("Please give the Input file ")
        End If
        ' Reads the one-line records back and writes them to pattern.txt: for each record, the
        ' header line followed by one 23-character window per residue.
        Dim objreadapat0 As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\seqsfasta.txt")
        Dim objwriteapat As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\pattern.txt")
        Dim strpat As String
        ' window is the flank on each side of a residue. initx ends as 11 X's (one, plus ten from
        ' the loop), and 11 + 1 + 11 gives a 23-character window centred on each residue.
        Dim window As Integer = 11
        Dim window1 As Integer = window - 1
        Dim initx As String = "X"
        For k As Integer = 1 To window1
            initx = initx & "X"
        Next
        While objreadapat0.Peek <> -1
            Dim splitline As String = objreadapat0.ReadLine()
            Dim splitline1() As String = splitline.Split("#")
            splitline1(2) = initx & splitline1(2) & initx
            Dim lenseq As Integer = Len(splitline1(2))
            ' The header line goes before its windows, so later stages can find record boundaries
            ' by the leading '>'.
            objwriteapat.Write(splitline1(0))
            objwriteapat.WriteLine()
            ' The loop runs up to lenseq - 22, but the If drops that last value, so i covers 0 to
            ' L - 1 for a sequence of L residues. This gives one window per residue, with residue
            ' i in the middle. For L = 5, lenseq is 27 and windows start at 0 through 4. An empty
            ' sequence yields no windows.
            For i As Integer = 0 To lenseq - 23 + 1 Step 1
                If i < lenseq - 23 + 1 Then
                    strpat = splitline1(2).Substring(i, 23)
                    objwriteapat.Write(strpat)
                    objwriteapat.WriteLine()
                End If
            Next
        End While
        objwriteapat.Close()
        objreadapat0.Close()
        objreadapat0.Dispose()

        Dim objwrite As System.IO.StreamWriter
        Dim objreadapat As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\pattern.txt")

        '==============================Amino ACID Pattern Calculation=================================================================
        Dim aalist As String = "ACDEFGHIKLMNPQRSTVWYX"
        ' The 21 letters are the 20 standard one-letter amino-acid codes plus X, which also counts
        ' the padding. Each letter becomes one feature, in this order.
        Dim aa() As Char = aalist.ToCharArray
        Dim patt(aa.Length) As String
        Dim counter1 As Integer = 0
        For i As Integer = 0 To aa.Length - 1
            patt(counter1) = aa(i).ToString
            counter1 = counter1 + 1
        Next
        objwrite = New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\aminopat.txt")
        Dim temppat As String
        Dim j As Integer
        ' Turns every window into 21 composition values in aminopat.txt, keeping the header lines
        ' in place.
        While objreadapat.Peek() <> -1
            temppat = objreadapat.ReadLine()
            Dim fastaiden As Integer = 0
            ' A header is copied through, and the next line (the record's first window) is read at
            ' once so that this same pass scores it.
            If temppat.Substring(0, 1) = ">" Then
                objwrite.WriteLine(temppat)
                temppat = objreadapat.ReadLine()
                If fastaiden <> 0 Then
                    objwrite.WriteLine()
                End If
            End If
            Dim strfinal As String = ""
            ' Only indices 0 to 20, one per letter, are read. patt has 22 slots, and the last one is
            ' never filled.
            For j = 0 To aa.Length - 1
                ' Splitting on a letter yields one more piece than there are matches, so Length -
                ' 1 is the count. Multiplying by 100 and dividing by the window length gives a
                ' percentage: 3 'A' in 23 gives 13.043. Every first window has at least 11 X's, so
                ' X scores at least 47.826. Matching is case-sensitive, so lowercase letters add
                ' to no feature.
                Dim stemp As Double = (Regex.Split(temppat, patt(j)).Length - 1) * 100
                Dim len As Double = temppat.Length
                Dim repo As Double = stemp / len
                ' Invariant culture keeps '.' as the decimal point on any locale. The comma-joined
                ' list is split on ',' again further down, so a comma decimal separator would
                ' break it.
                strfinal = strfinal & Math.Round(repo, 3).ToString(Globalization.CultureInfo.InvariantCulture) & ","
            Next
            ' Drops the trailing comma, so the line splits into exactly 21 values.
            strfinal = strfinal.Substring(0, strfinal.Length - 1)
            objwrite.Write(strfinal)
            objwrite.Write(vbNewLine)
            fastaiden = fastaiden + 1
        End While
        objwrite.Close()
        objreadapat.Close()

        '=================generating svm for pattern terminal+++++++++++++++++
        Dim objreadapat1 As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\aminopat.txt")
        Dim objwriteapat1 As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpatt.txt")
        Dim strpat1 As String
        While objreadapat1.Peek <> -1
            strpat1 = objreadapat1.ReadLine()
            If strpat1.Substring(0, 1) = ">" Then
                objwriteapat1.WriteLine(strpat1)
            Else
                Dim stringseq() As String = strpat1.Split(",")
                ' Each window becomes one line of the form '0 1:v1 2:v2 ... 21:v21 ', with a
                ' constant 0 label and features numbered from 1 in letter order. The trailing
                ' space follows the last value too.
                objwriteapat1.Write(0 & " ")
                For i As Integer = 1 To stringseq.Length
                    objwriteapat1.Write(i & ":" & stringseq(i - 1) & " ")
                Next
                objwriteapat1.WriteLine()
            End If
        End While
        objreadapat1.Close()
        objreadapat1.Dispose()
        objwriteapat1.Close()
        objwriteapat1.Dispose()

        Dim objsvmpatt As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmpatt.txt")
        Dim objwriteapat2 As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpat.txt")

        While objsvmpatt.Peek <> -1
            Dim tempvar As String = objsvmpatt.ReadLine
            ' Only exact zeros match, because any other value has more characters between ':' and
            ' the space. For example, '3:0 ' becomes '3:0.000 ', while '3:0.435 ' is left alone.
            objwriteapat2.Write(tempvar.Replace(":0 ", ":0.000 "))
            objwriteapat2.Write(vbNewLine)
        End While
        objwriteapat2.Close()
        objsvmpatt.Close()

        Dim objsvmpattern_read As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmpat.txt")

        Dim svm_1 As String = ""
        Dim updateFile As Integer = 0
        Dim svm_2 As String = ""

        ' Each '>' line closes the previous record: the window lines gathered since the last
        ' header go to svmpat\N.txt, with N counting records from 1. The last record is flushed
        ' after the loop. Each file ends with an extra blank line, because the gathered text
        ' already ends in a break before WriteLine adds one.
        While objsvmpattern_read.Peek <> -1

            svm_1 = objsvmpattern_read.ReadLine

            If svm_1.Substring(0, 1) = ">" Then
                If updateFile <> 0 Then
                    Dim svmpat_seperate As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpat\" & updateFile & ".txt")
                    svmpat_seperate.WriteLine(svm_2)
                    svm_2 = ""
                    svmpat_seperate.Close()
                    svmpat_seperate.Dispose()
                End If
                updateFile = updateFile + 1
            Else
                svm_2 = svm_2 + svm_1 + vbNewLine
            End If

        End While

        Dim svmpat_seperate_last As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpat\" & updateFile & ".txt")

        svmpat_seperate_last.WriteLine(svm_2)
        svm_2 = ""
        svmpat_seperate_last.Close()
        svmpat_seperate_last.Dispose()

        objsvmpattern_read.Close()
        objsvmpattern_read.Dispose()

        ' The threshold is checked only here, after the per-record files already exist. If it is
        ' not numeric, the splash is hidden and those files remain until the folder is cleared on
        ' close or at the next load.
        Dim threshold As String = ComboBox1.Text
        If Not Double.TryParse(threshold, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
            splash.Hide()
            MessageBox.Show("Please give a numeric threshold ")
            Return
        End If

        ' Repeats the split above with the same rules and paths, rewriting the same files. The
        ' record count ends up in fileCount, which every later stage loops over.
        Dim objsvmpattern_read1 As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmpat.txt")

        Dim svm_3 As String = ""
        Dim fileCount As Integer = 0
        Dim svm_4 As String = ""

        While objsvmpattern_read1.Peek <> -1

            svm_3 = objsvmpattern_read1.ReadLine

            If svm_3.Substring(0, 1) = ">" Then
                If fileCount <> 0 Then
                    Dim svmpat_seperate1 As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpat\" & fileCount & ".txt")
                    svmpat_seperate1.WriteLine(svm_4)
                    svm_4 = ""
                    svmpat_seperate1.Close()
                    svmpat_seperate1.Dispose()
                End If
                fileCount = fileCount + 1
            Else
                svm_4 = svm_4 + svm_3 + vbNewLine
            End If

        End While

        Dim svmpat_seperate_last1 As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmpat\" & fileCount & ".txt")

        svmpat_seperate_last1.WriteLine(svm_4)
        svm_4 = ""
        svmpat_seperate_last1.Close()
        svmpat_seperate_last1.Dispose()

        objsvmpattern_read1.Close()
        objsvmpattern_read1.Dispose()

        Dim ProcessName As String = "cmd.exe"
        Dim ArgsToProcess As String
        Dim Flag As Integer = 1
        Dim cnt As Integer = 1
        ' Records are classified one at a time. The cmd /c line runs svm_classify with the
        ' record's windows and the model, writing its output to svmre\N.txt. WaitForExit holds the
        ' loop until that run ends. Flag and cnt always step together, so the input and output
        ' files share the number N.
        For i5 As Integer = 1 To fileCount
            Dim svmfinal As System.IO.TextReader
            svmfinal = System.IO.File.OpenText("C:\WINDOWS\Temp\visual\svmpat\" & cnt & ".txt")
            Dim lblfinal As String = svmfinal.ReadToEnd
            svmfinal.Close()
            ArgsToProcess = "/c""C:\WINDOWS\Temp\visual\svm_classify.exe C:\WINDOWS\Temp\visual\svmpat\" & cnt & ".txt C:\WINDOWS\Temp\visual\model_comp.txt C:\WINDOWS\Temp\visual\svmre\" & Flag & ".txt"""

            Dim StartInfo As New ProcessStartInfo(ProcessName, ArgsToProcess)
            StartInfo.RedirectStandardOutput = True
            StartInfo.UseShellExecute = False
            StartInfo.CreateNoWindow = True
            ' Creation of the process from the StartInfo information
            Dim myProcess As New Process
            myProcess.StartInfo = StartInfo
            myProcess.Start()
            myProcess.WaitForExit()
            myProcess.Close()
            Flag = Flag + 1
            cnt = cnt + 1

        Next

        Dim headerread As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\seqsfasta.txt")
        Dim seqread As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\seqsfasta.txt")
        Dim strtotal As String
        strtotal = seqread.ReadToEnd()
        ' Text that starts with '>' splits into one empty piece plus one piece per record.
        ' Subtracting 2 therefore leaves the record count minus one, which is the upper bound VB
        ' array declarations take. For example, three records give 4 pieces, count1 = 2, and
        ' arrays with indices 0 to 2.
        Dim count1 As Integer = Regex.Split(strtotal, ">").Length - 2
        Dim id() As String = New String(count1) {}
        Dim lenall() As String = New String(count1) {}
        Dim loc As Integer = 1
        ' The inner While reads the whole file on the first outer pass, so later passes find no
        ' lines. Each line is one record and produces svmfinal\N.txt with one residue per line.
        ' Its header goes into id and its sequence into lenall.
        For fastacount As Integer = 1 To count1 + 1
            While headerread.Peek <> -1
                Dim writeseq As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmfinal\" & loc.ToString + ".txt")
                Dim line As String = headerread.ReadLine
                Dim seqsplit() As String = line.Split("#")
                id(loc - 1) = seqsplit(0)
                Dim sequence As String
                sequence = seqsplit(2)
                lenall(loc - 1) = seqsplit(2)
                For i As Integer = 0 To sequence.Length - 1
                    writeseq.WriteLine(sequence(i))
                Next
                loc = loc + 1
                writeseq.Close()
            End While
        Next
        headerread.Close()
        seqread.Close()

        Dim readres() As String = New String(fileCount - 1) {}
        Dim resloc As String = ""
        For fastacount As Integer = 1 To fileCount
            Dim readterm As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmre\" & fastacount.ToString + ".txt")
            Dim writeterm As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\svmfinal1\" & fastacount.ToString + ".txt")
            Dim i As Integer = 0
            While readterm.Peek <> -1
                Dim score As String = readterm.ReadLine
                ' A score at or below the threshold means 'Not interacting', and a higher one
                ' means 'interacting'. The 0-based positions of the former are gathered per
                ' record, or '-1' when there are none. For example, with threshold 0.5 and scores
                ' 0.2, 0.8 and -0.1, the labels are Not, interacting, Not, and readres holds
                ' '0,2'.
                If Convert.ToDouble(score, Globalization.CultureInfo.InvariantCulture) <= Convert.ToDouble(threshold, Globalization.CultureInfo.InvariantCulture) Then
                    resloc = resloc & i.ToString & ","
                    writeterm.WriteLine("Not interacting")
                Else
                    writeterm.WriteLine("interacting")
                End If
                i = i + 1
            End While
            writeterm.Close()
            readterm.Close()
            ' readres never holds an empty string, so the Split further down always gives at least
            ' one entry.
            If resloc.Length > 0 Then
                resloc = resloc.Substring(0, resloc.Length - 1)
                readres(fastacount - 1) = resloc
                resloc = ""
            Else
                readres(fastacount - 1) = "-1"
            End If
        Next
        loc = 1

        For fastacount As Integer = 1 To count1 + 1
            Dim readcom As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmfinal\" & fastacount.ToString + ".txt")
            Dim writeterm As New System.IO.StreamWriter("C:\WINDOWS\Temp\visual\final\" & fastacount.ToString + ".txt")
            Dim readseq As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmre\" & fastacount.ToString + ".txt")
            Dim readres3 As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\svmfinal1\" & fastacount.ToString + ".txt")
            ' Each report opens with the header and length, then the sequence itself.
            writeterm.WriteLine("Header: " + id(fastacount - 1) + "      Length: " + lenall(fastacount - 1).Length.ToString)
            writeterm.WriteLine(lenall(fastacount - 1))

            Dim allres As String = readres(fastacount - 1)
            Dim allres1() As String = allres.Split(",")
            Dim rate As Integer = allres1.Length
            Dim rateloc As Integer = 0

            ' Builds a marker line under the sequence: a space at each non-interacting position
            ' and '#' at the rest. The positions were gathered in ascending order, so one pointer
            ' walking allres1 is enough. VB compares i1 with the string entry by converting the
            ' entry to a number. With '0,2' and length 3 the line is ' # '. With '-1' no position
            ' matches, so every position gets '#'.
            For i1 As Integer = 0 To lenall(fastacount - 1).Length - 1
                If rateloc < rate AndAlso i1 = allres1(rateloc) Then
                    writeterm.Write(" ")
                    rateloc = rateloc + 1
                Else
                    writeterm.Write("#")
                End If
            Next
            writeterm.WriteLine()
            ' Writes one row per residue: the 1-based position, the letter, the raw score and the
            ' label. The three per-record files are read in step, and the loop stops as soon as
            ' any of them runs out.
            While readcom.Peek <> -1 AndAlso readseq.Peek <> -1 AndAlso readres3.Peek <> -1
                writeterm.WriteLine(loc.ToString + "     " + readcom.ReadLine + "     " + readseq.ReadLine + "     " + readres3.ReadLine)
                loc = loc + 1
            End While
            loc = 1
            writeterm.Close()
            readcom.Close()
            readseq.Close()
            readres3.Close()
        Next
        splash.Hide()
        For fastacount As Integer = 1 To fileCount
            Dim readcom As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\final\" & fastacount.ToString + ".txt")
            readcom.Close()
        Next

        ' complete.txt lies directly in the temp folder, outside the working folder, so the
        ' closing handler leaves it in place. Deleting it first makes the append-mode writer start
        ' from an empty file.
        If System.IO.File.Exists("C:\WINDOWS\Temp\complete.txt") Then
            System.IO.File.Delete("C:\WINDOWS\Temp\complete.txt")
        End If
        Dim compile As New System.IO.StreamWriter("C:\WINDOWS\Temp\complete.txt", True)
        ' Joins the reports in record order, with WriteLine adding an extra line break after each
        ' one.
        For fastacount As Integer = 1 To fileCount
            Dim readcom As New System.IO.StreamReader("C:\WINDOWS\Temp\visual\final\" & fastacount.ToString + ".txt")
            compile.WriteLine(readcom.ReadToEnd())
            readcom.Close()
        Next
        compile.Dispose()
        compile.Close()


        ' Notepad opens the combined report. Close only releases this handle; it neither waits for
        ' Notepad nor ends it.
        Dim ProcessStartInfo As New ProcessStartInfo("notepad.exe", """C:\WINDOWS\Temp\complete.txt""")
        ProcessStartInfo.RedirectStandardOutput = True
        ProcessStartInfo.UseShellExecute = False
        ProcessStartInfo.CreateNoWindow = True

        ' Creation of the process from the StartInfo information
        Dim Process As New Process
        Process.StartInfo = ProcessStartInfo
        Process.Start()
        Process.Close()

    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Removes the working folder and every stage file on close. complete.txt lies outside that
        ' folder and remains.
        If My.Computer.FileSystem.DirectoryExists("C:\WINDOWS\Temp\visual") Then
            My.Computer.FileSystem.DeleteDirectory("C:\WINDOWS\Temp\visual", FileIO.DeleteDirectoryOption.DeleteAllContents)
        Else
        End If
    End Sub
End Class
