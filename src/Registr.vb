Imports System.IO
Public Class Registr
    ''' <summary>
    ''' Shared by Load, Button1_Click, Timer1_Tick and FormClosed: while True, closing this form
    ''' leaves the application running; once False, closing it ends the whole application.
    ''' </summary>
    Dim temp As Boolean = False
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("mailto:info@elralin.example")
        ' Dropping TopMost lets the mail client or browser that was just opened appear above this
        ' form.
        Me.TopMost = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Form1.ling picks the page. Only the non-English link passes TextBox2's text as the cod
        ' value, with "-GestrEmail" appended; for example, "ABC" becomes cod=ABC-GestrEmail.
        If Form1.ling = "english" Then
            ApriSito("www.elralin.example/Eng/RegistrazionePrivati.aspx")
        Else
            ApriSito("www.elralin.example/RegistrazionePrivati.aspx?cod=" & TextBox2.Text & "-GestrEmail")
        End If
        Me.TopMost = False
    End Sub

    Sub ApriSito(ByVal ind As String)
        Dim p As New Process
        ' The address is handed to Process.Start, which opens it with the shell's default handler
        ' for that kind of address.
        Process.Start(ind)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ApriSito("www.elralin.example/RegistrazioneAziende.aspx")
        Me.TopMost = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim data2 As String = ""
        Dim x As String = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath).CreationTime.ToString
        ' controllaPassword gets the typed text and the current Versione. A result of "1" or "3"
        ' accepts the password and sets Versione to that value; any other result means the
        ' password is wrong. When the first check does not return "1", the function is called a
        ' second time.
        If controllaPassword(TextBox3.Text, Versione) = "1" Then
            Versione = 1
            If Form1.ling = "english" Then
                MsgBox("Password OK")
            Else
                MsgBox("Password Corretta")
            End If
            ' The accepted password is written to sb.txt in the startup folder, replacing whatever
            ' the file held before.
            Dim sw As New StreamWriter(Application.StartupPath & "\sb.txt")
            sw.WriteLine(TextBox3.Text)
            sw.Close()
            Form1.Visible = True
            ' temp must be True before Me.Close runs, so FormClosed keeps the application alive
            ' and Form1 stays shown.
            temp = True
            Form1.Show()
            Me.Close()
        Else
            If controllaPassword(TextBox3.Text, Versione) = "3" Then
                Versione = 3
                If Form1.ling = "english" Then
                    MsgBox("Password OK")
                Else
                    MsgBox("Password Corretta")
                End If
                Dim sw As New StreamWriter(Application.StartupPath & "\sb.txt")
                sw.WriteLine(TextBox3.Text)
                sw.Close()
                Versione = 3
                Form1.Visible = True
                temp = True
                Form1.Show()
                Me.Close()
            Else

                If Form1.ling = "english" Then
                    MsgBox("Wrong Password")
                Else
                    MsgBox("Password Errata")
                End If

            End If
        End If
    End Sub

    Private Sub Registr_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing while temp is False, which happens only after the timer has seen "si", exits the
        ' application.
        If temp = False Then
            Application.Exit()
        End If
    End Sub

    Private Sub Registr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starting with temp True means closing through Button2 only dismisses this form until the
        ' timer clears the flag.
        temp = True
        Timer1.Start()
        If Form1.ling = "english" Then
            ' Only English loads a language file; for any other language the texts set in the
            ' designer stay in place.
            controllalingua("english")
        End If

    End Sub
    ''' <summary>
    ''' Reads Lingue\&lt;lingua&gt;.txt line by line. Each line starting with "Regist" holds a
    ''' two-character key at positions 6–7 and its text from position 8 on; for example,
    ''' "Regist03Name" sets Label2.Text to "Name". Key 09 and unknown keys change nothing.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim sr As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")

        ' Do…Loop Until reads one line before testing EndOfStream, so the file is expected to hold
        ' at least one line.
        Do
            Dim stringaletta = sr.ReadLine

            If stringaletta.IndexOf("Regist") = 0 Then
                ' Each "Regist" line needs at least eight characters for this Substring to
                ' succeed.
                Dim chiave As String = stringaletta.Substring(6, 2)
                If chiave = "01" Then
                    Me.Text = stringaletta.Substring(8)
                ElseIf chiave = "02" Then
                    Label1.Text = stringaletta.Substring(8)
                ElseIf chiave = "03" Then
                    Label2.Text = stringaletta.Substring(8)
                ElseIf chiave = "04" Then
                    Label3.Text = stringaletta.Substring(8)
                ElseIf chiave = "05" Then
                    Label4.Text = stringaletta.Substring(8)
                ElseIf chiave = "06" Then
                    Label9.Text = stringaletta.Substring(8)
                ElseIf chiave = "07" Then
                    Label10.Text = stringaletta.Substring(8)
                ElseIf chiave = "08" Then
                    Button1.Text = stringaletta.Substring(8)
                ElseIf chiave = "09" Then

                ElseIf chiave = "10" Then
                    Button2.Text = stringaletta.Substring(8)
                End If

            End If
        Loop Until sr.EndOfStream()
        sr.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' When TextBox4 reads "si", Form1 is hidden and temp is cleared, so closing this form then
        ' ends the application; stopping the timer makes this happen only once.
        If TextBox4.Text = "si" Then
            temp = False
            Form1.Visible = False

            Timer1.Stop()

        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If Form1.ling = "english" Then
            ApriSito("www.elralin.example/Eng/RegistrazionePrivati.aspx")
        Else
            ' This handler serves LinkLabel2. It differs from LinkLabel1 only in that the
            ' non-English case opens the business registration page with the same cod value.
            ApriSito("www.elralin.example/RegistrazioneAziende.aspx?cod=" & TextBox2.Text & "-GestrEmail")
        End If
        Me.TopMost = False
    End Sub
End Class
