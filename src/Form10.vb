''' <summary>
''' Converts every .msg file directly in a folder into an .eml file beside it, with the headers
''' that Form5 reads back when it imports the folder.
''' </summary>
Public Class Form10

    ''' <summary>
    ''' Reads the language file line by line; a line that starts with "Form10" carries a two-digit
    ''' code at positions 6 and 7 and the text from position 8 on, so "Form1003Choose" sets Label1
    ''' to "Choose". Lines for other forms are skipped.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form10") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Button1.Text = linea.Substring(8)
                    Case "03"
                        Label1.Text = linea.Substring(8)
                    Case "04"
                        Button2.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only English loads a file; any other language keeps the designer texts.
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FBD1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FBD1.SelectedPath
    End Sub

    ''' <summary>
    ''' Writes Date, From, To and Subject, then the MIME headers, a blank line and the body, with
    ''' CRLF line ends. Form5 finds each header after a line break, so From is never first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Directory.Exists(TextBox1.Text) = False Then
            If Form1.ling = "english" Then
                MsgBox("Wrong folder")
            Else
                MsgBox("è stata immessa una cartella non valida")
            End If
            Exit Sub
        End If
        ' One Outlook instance serves every file in the loop and is quit after it.
        Dim objApp As New Outlook.Application
        Dim c As Integer = 0
        ' Only files directly in the folder are read; subfolders are not searched.
        For Each fns As String In Directory.GetFiles(TextBox1.Text, "*.msg")
            Dim msg As Outlook.MailItem = objApp.CreateItemFromTemplate(fns)
            Dim destinatari As New List(Of String)
            For r As Integer = 1 To msg.Recipients.Count
                ' Each recipient becomes "Name" <address>; the To header joins them with ", ".
                destinatari.Add("""" & msg.Recipients.Item(r).Name & """ <" & msg.Recipients.Item(r).Address & ">")
            Next
            ' Day and month names use the invariant culture, so they stay English. The offset from
            ' "zzz", for example "+02:00", loses its colon to give "+0200". The body's line ends
            ' are first folded to LF and then widened, so "a CRLF b LF c" becomes "a CRLF b CRLF
            ' c" with no doubled CR.
            Dim eml As String = "Date: " & msg.SentOn.ToString("ddd, dd MMM yyyy HH:mm:ss ", Globalization.CultureInfo.InvariantCulture) & msg.SentOn.ToString("zzz").Replace(":", "") & vbCrLf & _
                "From: """ & msg.SenderName & """ <" & msg.SenderEmailAddress & ">" & vbCrLf & _
                "To: " & String.Join(", ", destinatari) & vbCrLf & _
                "Subject: " & msg.Subject & vbCrLf & _
                "MIME-Version: 1.0" & vbCrLf & _
                "Content-Type: text/plain; charset=utf-8" & vbCrLf & vbCrLf & _
                msg.Body.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf) & vbCrLf
            ' The .eml takes the .msg's name in the same folder and replaces any earlier one.
            ' UTF-8 without a byte order mark keeps "Date:" as the file's first bytes.
            File.WriteAllText(Path.ChangeExtension(fns, ".eml"), eml, New Text.UTF8Encoding(False))
            ' olDiscard closes the item without saving it back.
            msg.Close(Outlook.OlInspectorClose.olDiscard)
            c += 1
        Next
        objApp.Quit()
        If Form1.ling = "english" Then
            MsgBox("Converted files = " & c)
        Else
            MsgBox("Numero di file convertiti = " & c)
        End If
    End Sub
End Class
