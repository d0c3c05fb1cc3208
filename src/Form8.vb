''' <summary>
''' Checks ElencoMail for rows whose file is no longer on disk, and deletes those rows.
''' </summary>
Public Class Form8
    ' The IDs of the rows whose file is missing, found by the last check.
    Dim mancanti As New List(Of Integer)

    ''' <summary>
    ''' Applies the "Form08" lines of the language file: a two-digit code, then the text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form08") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Button1.Text = linea.Substring(8)
                    Case "03"
                        Button2.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    ''' <summary>
    ''' Lists the missing files, building each path as Form4's double click does: Percorso then
    ''' NomeFile, with ".msg" added to a name that has neither ".eml" nor ".msg".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
        ' The adapter opens and closes the connection itself during Fill.
        Dim adapter As New SQLiteDataAdapter("SELECT * FROM ElencoMail", conn)
        Dim Ds As New DataSet
        adapter.Fill(Ds, "ElencoMail")
        ' Cleared so each check starts from scratch and Button2 deletes only what this check
        ' found.
        mancanti.Clear()
        ListBox1.Items.Clear()
        For Each riga As DataRow In Ds.Tables(0).Rows
            ' Columns are taken by position: 0 is the ID, 2 the folder and 1 the file name. The
            ' last two are joined directly because the folder ends with "\".
            Dim archivio As String = riga(2).ToString & riga(1).ToString
            ' A row with Percorso "X\" and NomeFile "a" is looked for as "X\a.msg". Names that
            ' already contain either extension are used as they are.
            If archivio.IndexOf(".eml") = -1 And archivio.IndexOf(".msg") = -1 Then archivio &= ".msg"
            If File.Exists(archivio) = False Then
                mancanti.Add(CInt(riga(0)))
                ListBox1.Items.Add(riga(0).ToString & " - " & archivio)
            End If
        Next
        If Form1.ling = "english" Then
            Label1.Text = "Email missing from disk: " & mancanti.Count
        Else
            Label1.Text = "Email non presenti sul disco: " & mancanti.Count
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The check is repeated first, so the rows deleted are those missing at this moment.
        Button1.PerformClick()
        If mancanti.Count = 0 Then
            MsgBox(Label1.Text)
        ElseIf MsgBox("Eliminare dall'archivio le " & mancanti.Count & " righe senza file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
            conn.Open()
            ' Each ID gets its own parameterised DELETE on the one open connection.
            For Each id As Integer In mancanti
                Dim cmd As New SQLiteCommand("DELETE FROM ElencoMail WHERE ID = @id", conn)
                cmd.Parameters.AddWithValue("@id", id)
                cmd.ExecuteNonQuery()
            Next
            conn.Close()
            ' The list is rebuilt after deleting, so it shows what is still missing.
            Button1.PerformClick()
            MsgBox("Archivio aggiornato")
        End If
    End Sub
End Class
