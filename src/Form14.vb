''' <summary>
''' Moves the stored file path of the archive: every row with the old Percorso gets the new one.
''' </summary>
Public Class Form14

    ''' <summary>
    ''' Uses the same language-file scheme as the other forms, keyed by "Form14" with codes 01 to
    ''' 05.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form14") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label1.Text = linea.Substring(8)
                    Case "03"
                        Label2.Text = linea.Substring(8)
                    Case "04"
                        Button1.Text = linea.Substring(8)
                    Case "05"
                        Button2.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
        ' Cleared before Form4.ritornaDataset is given the Percorso column and this box to fill,
        ' so entries do not pile up.
        ComboBox1.Items.Clear()
        Form4.ritornaDataset("Percorso", ComboBox1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SelectedPath has no trailing separator, so one is added to match the stored form.
        If FBD1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FBD1.SelectedPath & "\"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both boxes are needed; otherwise nothing is written.
        If ComboBox1.Text = "" Or TextBox1.Text = "" Then
            MsgBox("Selezionare il percorso memorizzato e il nuovo percorso")
            Exit Sub
        End If
        ' Percorso is followed directly by the file name, so it ends with "\".
        If TextBox1.Text.EndsWith("\") = False Then TextBox1.Text &= "\"
        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
        conn.Open()
        ' The match is on exact text, so the old value must be chosen as stored, trailing "\"
        ' included. The parameters keep quotes in paths from breaking the SQL.
        Dim cmd As New SQLiteCommand("UPDATE ElencoMail SET Percorso = @nuovo WHERE Percorso = @vecchio", conn)
        cmd.Parameters.AddWithValue("@nuovo", TextBox1.Text)
        cmd.Parameters.AddWithValue("@vecchio", ComboBox1.Text)
        ' ExecuteNonQuery returns the count of updated rows, which is 0 when no row had the old
        ' path.
        Dim righe As Integer = cmd.ExecuteNonQuery()
        conn.Close()
        MsgBox("Archivio aggiornato, righe modificate = " & righe)
        ' Form4 reloads its list once this dialog has closed and it takes input again.
        Form4.BeginInvoke(New MethodInvoker(AddressOf Form4.Button2.PerformClick))
        Me.Close()
    End Sub
End Class
