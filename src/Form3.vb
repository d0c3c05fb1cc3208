''' <summary>
''' Edits Impostazioni.txt: line 1 is the archive folder, line 2 "True" marks Outlook 2000.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Applies the "Form03" lines of the language file: a two-digit code, then the text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form03") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label1.Text = linea.Substring(8)
                    Case "03"
                        Button1.Text = linea.Substring(8)
                    Case "04"
                        CheckBox1.Text = linea.Substring(8)
                    Case "05"
                        Button2.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Impostazioni.txt")
        TextBox1.Text = leggiFile.ReadLine
        ' A missing second line reads as Nothing, which does not equal "True", so the box stays
        ' unchecked.
        CheckBox1.Checked = (leggiFile.ReadLine = "True")
        leggiFile.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A "\" is added because SelectedPath has none at its end.
        If FBD1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FBD1.SelectedPath & "\"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Nothing is written for a folder that does not exist.
        If Directory.Exists(TextBox1.Text) = False Then
            If Form1.ling = "english" Then
                MsgBox("The folder does not exist")
            Else
                MsgBox("La cartella indicata non esiste")
            End If
            Exit Sub
        End If
        ' The archive path is followed directly by the folder names, so it ends with "\".
        If TextBox1.Text.EndsWith("\") = False Then TextBox1.Text &= "\"
        ' The StreamWriter replaces the whole file each time.
        Dim scrivifile As New StreamWriter(Application.StartupPath & "\Impostazioni.txt")
        scrivifile.WriteLine(TextBox1.Text)
        If CheckBox1.Checked = True Then scrivifile.WriteLine("True")
        scrivifile.Close()
        ' Module1.version gets "True" or "False" at once, so the rest of the program sees the
        ' change without a restart.
        Module1.version = CheckBox1.Checked.ToString
        If Form1.ling = "english" Then
            MsgBox("Settings saved")
        Else
            MsgBox("Impostazioni salvate")
        End If
        Me.Close()
    End Sub
End Class
