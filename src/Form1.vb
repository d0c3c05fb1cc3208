' Main window of the tool. On load it hides buttons according to Versione, reads the saved
' language and relabels controls from a language file, checks the registry for Outlook, rewrites
' Impostazioni.txt when its stored folder is missing, and shows a banner, either a local GIF or
' one downloaded along with a web page. The language menu items rewrite Lingua.txt and set ling,
' which aggiornaImmagine reads to choose between the local and remote banner. Timer1 runs once
' after load and swaps in the local GIF when the browser's page title is not the expected one. The
' remaining buttons and menu items open other forms or help files.
Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Public Class Form1
    ''' <summary>
    ''' Holds "english" or "italiano". It is set by Form1_Load and by the two language menu items,
    ''' and aggiornaImmagine reads it.
    ''' </summary>
    Friend ling As String
    ''' <summary>
    ''' Caption used only by the message boxes of the Outlook version menu item.
    ''' </summary>
    Private Const stTitle As String = "Tool"
    ''' <summary>
    ''' Reads Lingue\&lt;lingua&gt;.txt line by line and acts only on lines that start with
    ''' "Form01". Characters 6 and 7 are a two-digit key and everything from index 8 is the new
    ''' text. For example, "Form0104Apri" gives key "04" and sets Button1.Text to "Apri". Keys 01 to
    ''' 03 map to menu items 0, 1 and 3, so item 2 keeps its designer text. Lines with any other key
    ''' are ignored.
    ''' </summary>
    Public Sub controllalingua(ByVal lingua As String)
        Dim str As String
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")

        Do

            str = leggiFile.ReadLine
            If str.IndexOf("Form01") = 0 Then
                Select Case str.Substring(6, 2)
                    Case "01"
                        MenuStrip1.Items.Item(0).Text = str.Substring(8)
                    Case "02"
                        MenuStrip1.Items.Item(1).Text = str.Substring(8)
                    Case "03"
                        MenuStrip1.Items.Item(3).Text = str.Substring(8)
                    Case "04"
                        Button1.Text = str.Substring(8)
                    Case "05"
                        Button2.Text = str.Substring(8)
                    Case "06"
                        Button3.Text = str.Substring(8)
                    Case "07"
                        Button4.Text = str.Substring(8)
                    Case "08"
                        Button5.Text = str.Substring(8)
                    Case "09"
                        Button6.Text = str.Substring(8)
                    Case "10"
                        Button7.Text = str.Substring(8)
                    Case "11"
                        Button8.Text = str.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            EsPred = False
            Form2.Show()
            Form2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form3.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form4.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Form5.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono's ToolStripTextBox does not raise Click when its box is clicked: its TextBox does.
        AddHandler ToolStripTextBox1.TextBox.Click, AddressOf ToolStripTextBox1_Click
        AddHandler ToolStripTextBox2.TextBox.Click, AddressOf ToolStripTextBox2_Click

        Try

            ' Versione 1 hides Button6 and Button7, Versione 2 hides only Button7, and any other
            ' value keeps all buttons and sets Limite to 30000000.
            If Versione = 1 Then

                Button6.Visible = False
                Button7.Visible = False
            ElseIf Versione = 2 Then

                Button7.Visible = False
            Else
                Limite = 30000000
            End If
            Dim lista As String
            ' Only the first line of Lingua.txt is read. Any value other than "italiano" checks
            ' the English item, loads Lingue\<value>.txt and sets ling to "english" whatever the
            ' value was. The Italian path loads no file and keeps the designer texts.
            Dim leggiFile1 As New StreamReader(Application.StartupPath & "\Lingua.txt")
            lista = leggiFile1.ReadLine
            leggiFile1.Close()
            If lista <> "italiano" Then
                ItalianoToolStripMenuItem.Checked = False
                EngilshToolStripMenuItem.Checked = True
                controllalingua(lista)
                ling = "english"
            Else
                ling = "italiano"
                ItalianoToolStripMenuItem.Checked = True
                EngilshToolStripMenuItem.Checked = False
            End If

            Dim version As Boolean = False
            ' A result of 0 warns in the current language and 1 marks the version for the settings
            ' file below. A result of 2 changes nothing.
            Select Case iCheck_Outlook_Version_Installed()
                Case 0
                    If ling = "english" Then
                        MsgBox("Outlook is not installed some features may not work correctly")
                    Else
                        MsgBox("Outlook non risulta installato alcune funzioni potrebbero non funzionare correttamente")
                    End If
                Case 1
                    version = True
                Case 2
            End Select

            Dim leggiFile As New StreamReader(Application.StartupPath & "\Impostazioni.txt")

            Dim lista1 As String = leggiFile.ReadLine()
            leggiFile.Close()

            ' The first line of Impostazioni.txt is the archive folder. A Nothing string compares
            ' equal to "" in VB, so an empty file also takes this branch. The file is then
            ' overwritten with the default folder under the startup path, plus a "True" second
            ' line only when the Outlook check returned 1. The default folder is not created here,
            ' so the rewrite repeats on each start until that folder exists.
            If lista1 = "" Or My.Computer.FileSystem.DirectoryExists(lista1) = False Then

                Dim scrivifile As New StreamWriter(Application.StartupPath & "\Impostazioni.txt")

                scrivifile.WriteLine(Application.StartupPath & "\Archivio Email\")
                If version = True Then
                    scrivifile.WriteLine("True")
                    Module1.version = "True"
                End If
                scrivifile.Close()
            End If

            Dim GGdifferenza As Integer = 99


            Dim valor As String = ""
            ' bunner.txt is optional. A first line of exactly "True" forces the local GIF and
            ' hides the browser. Any other value, or no file, goes through aggiornaImmagine.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\bunner.txt") Then
                Dim fileLeggi As New StreamReader(Application.StartupPath & "\bunner.txt")
                valor = fileLeggi.ReadLine
                fileLeggi.Close()
            End If


            If valor = "True" Then
                WebBrowser1.Visible = False
                Dim imag As New Bitmap(IO.Path.Combine(Application.StartupPath, "PubbGestrEmail.gif"))
                PictureBox1.Image = imag

            Else
                aggiornaImmagine()
            End If
            ' Started only after the banner is set, so the single tick sees the browser state
            ' produced above.
            Timer1.Start()

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try


    End Sub
    ''' <summary>
    ''' With ling "english" it shows the local GIF and hides the browser. Otherwise it downloads the
    ''' GIF synchronously on the UI thread, shows it, and navigates the browser to the promotional
    ''' page. Any failure, whether network or image decoding, falls back to the local GIF. That
    ''' fallback sits inside the Catch, so a missing local file escapes to the caller, whose own
    ''' handler shows the message when called from Form1_Load.
    ''' </summary>
    Public Sub aggiornaImmagine()
        Try

            If ling = "english" Then

                WebBrowser1.Visible = False
                Dim imag As New Bitmap(IO.Path.Combine(Application.StartupPath, "PubbGestrEmail.gif"))

                PictureBox1.Image = imag
            Else


                Dim request As HttpWebRequest
                Dim response As WebResponse
                Dim responseStream As Stream
                request = HttpWebRequest.Create("http://www.vendor.example/Immagini/PubbGestrEmail.gif")
                response = request.GetResponse
                responseStream = response.GetResponseStream
                Dim bmp As New Bitmap(responseStream)
                PictureBox1.Image = bmp

                WebBrowser1.Navigate("http://www.vendor.example/Pubblicità/PubGestrEmail.aspx")
            End If
        Catch ex As Exception
            WebBrowser1.Visible = False
            Dim imag As New Bitmap(IO.Path.Combine(Application.StartupPath, "PubbGestrEmail.gif"))

            PictureBox1.Image = imag

        End Try
    End Sub

    ''' <summary>
    ''' Credentials are attached only when both username and password are given. The whole body is
    ''' returned as a string. Any exception returns "", so a caller cannot tell an empty page from a
    ''' failed request.
    ''' </summary>
    Public Function GetHtmlPageSource(ByVal url As String, Optional ByVal username As String = Nothing, Optional ByVal password As String = Nothing) As String
        Try
            Dim request As WebRequest = WebRequest.Create(url)
            If username IsNot Nothing AndAlso password IsNot Nothing Then
                request.Credentials = New NetworkCredential(username, password)
            End If

            Dim response As WebResponse = request.GetResponse
            Dim responseStream As Stream = response.GetResponseStream
            Dim reader As StreamReader = New StreamReader(responseStream)
            Dim testo As String = reader.ReadToEnd
            reader.Close()
            responseStream.Close()
            Return testo
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        ' Both dates are truncated to midnight, so the difference is a whole number of days. For
        ' example, a folder created three days ago gives "3" in TextBox1. Registr is shown before
        ' its boxes are filled. TextBox2 gets creaCodice applied to the full creation timestamp,
        ' formatted by the current culture, and then Form1 closes.
        Dim creazione As Date = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath).CreationTime.Date
        Dim giorno As Date = Now.Date
        Dim differenza As TimeSpan = giorno.Subtract(creazione)

        Dim lista As String = ""
        Registr.Show()
        Registr.TextBox4.Text = lista.ToString
        Registr.TextBox1.Text = differenza.TotalDays.ToString

        Dim data As String = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath).CreationTime.ToString
        Registr.TextBox2.Text = creaCodice(data)
        Me.Close()
    End Sub

    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click
        Form7.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form8.Show()

    End Sub

    Private Sub GuidaInWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuidaInWordToolStripMenuItem.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\Help.doc")
    End Sub

    Private Sub GuidaInPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuidaInPDFToolStripMenuItem.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\Help.pdf")
    End Sub

    ''' <summary>
    ''' Returns 0 when the CurVer key is missing or any exception occurs, in which case the
    ''' exception text is also shown. It returns 1 when the key's default value ends in 8 or 9 and 2
    ''' otherwise. For example, a value ending ".9" gives 1 and one ending ".16" gives 2, because
    ''' only the last character is tested. The Finally block closes the key even after Exit
    ''' Function.
    ''' </summary>
    Private Function iCheck_Outlook_Version_Installed() As Integer

        Dim oReg_Key As RegistryKey = Nothing
        Dim stSubkey As String = String.Empty
        Dim stDefaultValue As String = String.Empty
        Dim stPattern As String = "[8-9]$"

        iCheck_Outlook_Version_Installed = 0

        Try
            oReg_Key = Registry.ClassesRoot.OpenSubKey("Outlook.Application\CurVer", False)

            'verify that the key is not empty
            If oReg_Key Is Nothing Then
                iCheck_Outlook_Version_Installed = 0
                Exit Function
            End If

            stDefaultValue = oReg_Key.GetValue(stSubkey)

            'check the version number using regex
            If Regex.IsMatch(stDefaultValue, stPattern) Then
                iCheck_Outlook_Version_Installed = 1
            Else
                iCheck_Outlook_Version_Installed = 2
            End If
        Catch ex As Exception

            MsgBox(ex.ToString)
            iCheck_Outlook_Version_Installed = 0

        Finally
            ' close the key if opened
            If (Not oReg_Key Is Nothing) Then
                oReg_Key.Close()
            End If
        End Try
    End Function



    Private Sub VersioneOutlookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersioneOutlookToolStripMenuItem.Click

        ' The messages are always Italian, whatever ling holds.
        Select Case iCheck_Outlook_Version_Installed()
            Case 0
                MessageBox.Show("Outlook non è installato su questo pc", stTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 1
                MessageBox.Show("Outlook 2000 installato", stTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case 2
                MessageBox.Show("Outlook 2002 o successivo è installato.", stTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Select

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached elsewhere.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim prov As String = WebBrowser1.DocumentTitle
        MsgBox(prov)
    End Sub

    ''' <summary>
    ''' One-shot check. If the browser's title is not "PubbGestrEmail", because the page did not
    ''' load or was never requested, the local GIF replaces it. The timer stops after this first
    ''' tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim prov As String = WebBrowser1.DocumentTitle
        If prov = "PubbGestrEmail" Then
        Else
            WebBrowser1.Visible = False
            Dim imag As New Bitmap(IO.Path.Combine(Application.StartupPath, "PubbGestrEmail.gif"))
            PictureBox1.Image = imag
        End If
        Timer1.Stop()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Form9.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form10.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Persists "english" so the next load takes the non-Italian branch, and relabels the open form
    ''' at once.
    ''' </summary>
    Private Sub EngilshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngilshToolStripMenuItem.Click
        ItalianoToolStripMenuItem.Checked = False
        EngilshToolStripMenuItem.Checked = True

        Dim scrivifile As New StreamWriter(Application.StartupPath & "\Lingua.txt")

        scrivifile.WriteLine("english")
        scrivifile.Close()
        ling = "english"
        controllalingua("english")
    End Sub

    ''' <summary>
    ''' Persists "italiano" without relabeling. The form is closed before italianStyle is called.
    ''' </summary>
    Private Sub ItalianoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianoToolStripMenuItem.Click
        ItalianoToolStripMenuItem.Checked = True
        EngilshToolStripMenuItem.Checked = False

        Dim scrivifile As New StreamWriter(Application.StartupPath & "\Lingua.txt")

        scrivifile.WriteLine("italiano")
        scrivifile.Close()
        ling = "italiano"
        Me.Close()
        italianStyle()

    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Form11.Show()
    End Sub

    ''' <summary>
    ''' Places a file-drop list holding one fixed path on the clipboard. The True in SetData allows
    ''' format conversion, and the True in SetDataObject keeps the data after the application exits.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim ado As New DataObject
        Dim filestocopy() As String = {"c:\Re.msg"}
        ado.SetData(DataFormats.FileDrop, True, filestocopy)
        Clipboard.SetDataObject(ado, True)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Form20.Show()
    End Sub
End Class
