' Shows rows of the ElencoMail table, read from DB-Email.s3db in the startup folder, in
' DataGridView1. The user can filter the rows by Cartella through filtra, search them as the user
' types in TextBox1, or list them all through Button2. Every load path fills a new DataSet, tries
' to add a DataOrdinabile DateTime column, and binds the table. It then calls cambiodata to write
' a parsed date into column 10 and reapplies the column widths held in larg. Form4_Load reads larg
' from Col.txt, and the save-widths menu rewrites both. Selected rows can be deleted, with their
' files if CheckBox1 is ticked, or have Oggetto or Cartella set from nuovOggetto or nuovaCartella,
' which are read after Form13 or Form15 closes. The grid can also be exported as
' semicolon-separated text under cartEsp.
Imports System.Data
Imports System.Data.SQLite
Imports System.IO
Public Class Form4
    ''' <summary>
    ''' Holds column widths as text, split from the first line of Col.txt on "\". The saved line
    ''' ends with "\", so the last element is always empty, and every width loop therefore stops at
    ''' UBound(larg) - 1.
    ''' </summary>
    Dim larg() As String
    ''' <summary>
    ''' Each is set to "" before its dialog opens, and is read once the dialog returns; if the value
    ''' is still empty, no update runs.
    ''' </summary>
    Friend nuovOggetto, nuovaCartella As String
    ''' <summary>
    ''' Read after Form18.ShowDialog returns; the export file name is appended to it after a "\".
    ''' </summary>
    Friend cartEsp As String

    ''' <summary>
    ''' Reads Lingue\&lt;lingua&gt;.txt. Only lines that begin with "Form04" are used: characters
    ''' 6–7 give a two-digit code, and the rest of the line is the text. For example,
    ''' "Form0402Hello" sets Label1.Text to "Hello". Codes with an empty branch are read but change
    ''' nothing.
    ''' </summary>
    Public Sub controllalingua(ByVal lingua As String)
        Dim art As String
        Dim leggi As StreamReader
        leggi = New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Label3.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        Label13.Visible = True
        Label14.Visible = True
        Do
            art = leggi.ReadLine

            If art.IndexOf("Form04") = 0 Then
                ' Such a line needs at least eight characters, or Substring throws.
                Dim riga As String = art.Substring(6, 2)
                If riga = "01" Then
                    Me.Text = art.Substring(8)
                ElseIf riga = "02" Then
                    Label1.Text = art.Substring(8)
                ElseIf riga = "03" Then
                    Button1.Text = art.Substring(8)
                ElseIf riga = "04" Then
                ElseIf riga = "05" Then
                ElseIf riga = "06" Then
                ElseIf riga = "07" Then
                    Label6.Text = art.Substring(8)
                ElseIf riga = "08" Then
                ElseIf riga = "09" Then
                ElseIf riga = "10" Then
                ElseIf riga = "11" Then
                ElseIf riga = "12" Then
                ElseIf riga = "13" Then
                ElseIf riga = "14" Then
                ElseIf riga = "15" Then
                ElseIf riga = "16" Then
                ElseIf riga = "17" Then
                ElseIf riga = "18" Then
                    Label5.Text = art.Substring(8)
                ElseIf riga = "19" Then
                    Button2.Text = art.Substring(8)
                End If
            End If
        Loop While Not leggi.EndOfStream
        leggi.Close()

    End Sub

    ''' <summary>
    ''' Widths are read first so that the first grid fill can apply them. The startup folder is then
    ''' picked, the ComboBox1 list is filled, and translation runs only when Form1.ling is
    ''' "english".
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim raicol As String
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Col.txt") Then
            Dim leggicol As StreamReader
            leggicol = New StreamReader(Application.StartupPath & "\Col.txt")
            raicol = leggicol.ReadLine
            leggicol.Close()

            ' For example, "40\120\80\" gives "40", "120", "80", "", and the width loops use only
            ' the first three.
            larg = raicol.Split("\"c)
        End If

        Dim trov As Boolean = False
        Dim carto As String = ""
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Cartella.txt") Then
            Dim leggicart As StreamReader
            leggicart = New StreamReader(Application.StartupPath & "\Cartella.txt")

            carto = leggicart.ReadLine
            ' An empty Cartella.txt makes ReadLine return Nothing. Visual Basic compares Nothing
            ' as equal to "", so trov stays False and every row is loaded instead.
            If carto <> "" Then
                trov = True
            End If
            leggicart.Close()
        End If
        If trov = True Then
            filtra("Cartella", carto)
            ComboBox1.Text = carto
        Else
            ' This runs Button2_Click, which also clears ComboBox1 and TextBox1.
            Button2.PerformClick()
        End If
        ' Items are added without clearing the list first, so a second call would duplicate them;
        ' here it runs once per load.
        ritornaDataset("Cartella", ComboBox1)

        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub
    ''' <summary>
    ''' campo is inserted into the SQL text as a column name. GROUP BY returns one row per distinct
    ''' value, and each value is added as text. A NULL value becomes an empty item, because
    ''' DBNull.ToString gives "". Fill opens and closes the connection itself.
    ''' </summary>
    Sub ritornaDataset(ByVal campo As String, ByVal cb As ComboBox)
        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
        '''creazione dello Schema in memoria
        Dim sql As String = "SELECT " & campo & " FROM ElencoMail group by " & campo
        Dim adapter As New SQLiteDataAdapter(sql, conn)
        Dim Ds As New DataSet
        adapter.Fill(Ds, "ElencoMail")
        Dim i, a As Integer

        a = Ds.Tables(0).Rows.Count - 1
        For i = 0 To a
            cb.Items.Add(Ds.Tables(0).Rows(i)(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Keeps the grid 180 pixels shorter and 35 narrower than the form; an 800×600 form gives a
    ''' 765×420 grid.
    ''' </summary>
    Private Sub Form4_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        DataGridView1.Height = Me.Height - 180
        DataGridView1.Width = Me.Width - 35
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        filtra("Cartella", ComboBox1.Text)
    End Sub
    Friend Sub filtra(ByVal primo As String, ByVal valPrimo As String, Optional ByVal secondo As String = "", Optional ByVal valSecondo As String = "", Optional ByVal terzo As String = "", Optional ByVal valTerzo As String = "")
        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
        Dim Ds As DataSet
        Dim sql As String
        If terzo = "" And secondo = "" Then
            sql = "SELECT * FROM ElencoMail WHERE " & primo & " = @valPrimo"
            Dim adapter1 As New SQLiteDataAdapter(sql, conn)
            adapter1.SelectCommand.Parameters.AddWithValue("@valPrimo", valPrimo)

            Ds = New DataSet
            adapter1.Fill(Ds, "ElencoMail")

        ElseIf terzo = "" Then
            sql = "SELECT * FROM ElencoMail WHERE " & primo & " = @valPrimo AND " & secondo & " = @valSecondo"
            Dim adapter2 As New SQLiteDataAdapter(sql, conn)
            adapter2.SelectCommand.Parameters.AddWithValue("@valPrimo", valPrimo)
            adapter2.SelectCommand.Parameters.AddWithValue("@valSecondo", valSecondo)
            Ds = New DataSet
            adapter2.Fill(Ds, "ElencoMail")

        Else
            sql = "SELECT * FROM ElencoMail WHERE " & primo & " = @valPrimo AND " & secondo & " = @valSecondo AND " & terzo & " = @valTerzo"
            Dim adapter3 As New SQLiteDataAdapter(sql, conn)
            adapter3.SelectCommand.Parameters.AddWithValue("@valPrimo", valPrimo)
            adapter3.SelectCommand.Parameters.AddWithValue("@valSecondo", valSecondo)
            adapter3.SelectCommand.Parameters.AddWithValue("@valTerzo", valTerzo)
            Ds = New DataSet
            adapter3.Fill(Ds, "ElencoMail")
        End If

        Dim tipoData As Boolean = False
        Try
            ' On a DataTable, Columns.Add throws when the name is already in use. In that case the
            ' query already returned a DataOrdinabile column, and the Catch only records the
            ' failure.
            Ds.Tables(0).Columns.Add("DataOrdinabile", Type.GetType("System.DateTime"))
            tipoData = True
        Catch ex As Exception
            tipoData = False
        End Try
        Dim dtT As DataTable
        dtT = Ds.Tables(0)
        DataGridView1.DataSource = dtT
        If tipoData = True Then
        End If
        ' Must come after binding, because cambiodata reads and writes grid rows, not the
        ' DataTable.
        cambiodata()
        DataGridView1.Refresh()
        If larg Is Nothing Then
        Else
            Dim g As Int16
            ' Each width string is converted to an integer when it is assigned. Col.txt must not
            ' list more widths than the grid has columns, or Columns(g) throws.
            For g = 0 To UBound(larg) - 1
                DataGridView1.Columns(g).Width = larg(g)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as filtra, but with no WHERE clause, so every row is loaded.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
        '''creazione dello Schema in memoria
        Dim sql As String = "SELECT * FROM ElencoMail"
        Dim adapter1 As New SQLiteDataAdapter(sql, conn)
        Dim Ds As New DataSet
        adapter1.Fill(Ds, "ElencoMail")

        Dim tipoData As Boolean = False
        Try
            Ds.Tables(0).Columns.Add("DataOrdinabile", Type.GetType("System.DateTime"))
            tipoData = True
        Catch ex As Exception
            tipoData = False
        End Try
        Dim dtT As DataTable
        dtT = Ds.Tables(0)
        DataGridView1.DataSource = dtT
        If tipoData = True Then
        End If
        cambiodata()
        DataGridView1.Refresh()
        ComboBox1.Text = ""
        ' If TextBox1 held text, this raises TextChanged, which reloads the table through a
        ' DataView whose pattern is an empty '%%'.
        TextBox1.Text = ""

        If larg Is Nothing Then
        Else
            Dim g As Int16
            For g = 0 To UBound(larg) - 1
                DataGridView1.Columns(g).Width = larg(g)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Takes the text in column 9, splits it at the first space into a date part and a time part,
    ''' and maps their separators to those of the installed UI culture. It then parses the result
    ''' with CDate and stores it in column 10. For example, "dd.MM.yyyy HH-mm-ss" text becomes
    ''' "dd/MM/yyyy HH:mm:ss" when the culture uses "/" and ":".
    ''' </summary>
    Public Sub cambiodata()
        Dim sepany, sepand As String
        sepany = System.Globalization.CultureInfo.InstalledUICulture.DateTimeFormat.TimeSeparator
        sepand = System.Globalization.CultureInfo.InstalledUICulture.DateTimeFormat.DateSeparator

        Dim i As Integer
        Dim strdat, strtempo As String
        Dim datavisual As Date
        ' Any row that fails is skipped silently by the empty Catch. This covers a cell with no
        ' space (Substring gets -1), an empty cell, text CDate cannot parse, or a grid with fewer
        ' than 11 columns.
        For i = 0 To DataGridView1.RowCount - 1
            Try
                strdat = DataGridView1.Rows(i).Cells(9).Value.ToString.Substring(0, DataGridView1.Rows(i).Cells(9).Value.ToString.IndexOf(" "))
                strtempo = DataGridView1.Rows(i).Cells(9).Value.ToString.Substring(DataGridView1.Rows(i).Cells(9).Value.ToString.IndexOf(" ") + 1)
                strdat = strdat.Replace(".", sepand)
                strdat = strdat.Replace("/", sepand)
                strdat = strdat.Replace("-", sepand)
                strtempo = strtempo.Replace("-", sepany)
                strtempo = strtempo.Replace(".", sepany)
                strtempo = strtempo.Replace(":", sepany)
                datavisual = CDate(strdat & " " & strtempo)
                DataGridView1.Rows(i).Cells(10).Value = datavisual
            Catch ex As Exception

            End Try
        Next

    End Sub
    ''' <summary>
    ''' Every keystroke reloads the whole table and filters it in memory through a DataView; the
    ''' database is not queried with the search text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")

        Dim sql As String = "SELECT * FROM ElencoMail"
        Dim adapter1 As New SQLiteDataAdapter(sql, conn)
        Dim Ds As New DataSet
        adapter1.Fill(Ds, "ElencoMail")
        Dim fill As Boolean = False
        Try
            Ds.Tables(0).Columns.Add("DataOrdinabile", Type.GetType("System.DateTime"))
            fill = True
        Catch ex As Exception
            fill = False
        End Try

        ' Single quotes are doubled because the text is placed inside a quoted literal in the
        ' DataView RowFilter expression, and wildcards and brackets are bracketed so that LIKE
        ' takes them as they are.
        Dim testo As String = TextBox1.Text.Replace("'", "''")
        ' For example, "a*b" becomes "a[*]b" and "50%" becomes "50[%]".
        testo = System.Text.RegularExpressions.Regex.Replace(testo, "[\[\]*%]", "[$0]")
        If ComboBox4.Text <> "" Then
            Dim myView As New DataView
            myView.Table = Ds.Tables(0)
            ' ComboBox4.Text is used as the column name, so it must match a column of the table.
            myView.RowFilter = ComboBox4.Text & " like '%" & testo & "%'"
            DataGridView1.DataSource = myView
            If fill = True Then
            End If
            cambiodata()
            If larg Is Nothing Then
            Else
                Dim g As Int16
                For g = 0 To UBound(larg) - 1
                    DataGridView1.Columns(g).Width = larg(g)
                Next
            End If
        Else
            Dim myView2 As New DataView
            myView2.Table = Ds.Tables(0)
            Dim filtro As String = ""
            Dim i As Int16
            ' Column names come from the grid as it was bound before this call. The loop skips
            ' column 0 and the last column. For example, with ID, A, B, DataOrdinabile and text x,
            ' the filter is "A like '%x%' OR B like '%x%'".
            For i = 1 To DataGridView1.Columns.Count - 2
                filtro = filtro & DataGridView1.Columns(i).Name & " like '%" & testo & "%' OR "
            Next
            ' Removes the trailing " OR ". If the grid has fewer than three columns, filtro is
            ' empty here and Substring throws.
            filtro = filtro.Substring(0, filtro.Length - 4)
            myView2.RowFilter = filtro
            DataGridView1.DataSource = myView2
            If fill = True Then
            End If
            cambiodata()
            If larg Is Nothing Then
            Else
                Dim g As Int16
                For g = 0 To UBound(larg) - 1
                    DataGridView1.Columns(g).Width = larg(g)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts on the first selected row, not on e.RowIndex. The path is Cells(2) joined directly to
    ''' Cells(1), so Cells(2) must end with a separator. ".msg" is added when Cells(1) contains
    ''' neither ".eml" nor ".msg"; for example, "X\" and "abc" give "X\abc.msg".
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim archivio As String

        If CStr(DataGridView1.SelectedRows(0).Cells(1).Value).IndexOf(".eml") = -1 And CStr(DataGridView1.SelectedRows(0).Cells(1).Value).IndexOf(".msg") = -1 Then
            archivio = CStr(DataGridView1.SelectedRows(0).Cells(2).Value) & CStr(DataGridView1.SelectedRows(0).Cells(1).Value) & ".msg"
        Else
            archivio = CStr(DataGridView1.SelectedRows(0).Cells(2).Value) & CStr(DataGridView1.SelectedRows(0).Cells(1).Value)

        End If
        If System.IO.File.Exists(archivio) Then
            System.Diagnostics.Process.Start(archivio)
        Else
            Dim nomefile As String
            nomefile = System.IO.Path.GetFileName(archivio)
            ' Fallback: the same file name under Archivio Email\<Cells(3)> in the startup folder.
            nomefile = Application.StartupPath & "\Archivio Email\" & DataGridView1.SelectedRows(0).Cells(3).Value & "\" & nomefile
            If System.IO.File.Exists(nomefile) Then
                System.Diagnostics.Process.Start(nomefile)
            Else
                MsgBox("Il file scelto non è più presente nel percorso memorizzato!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected. After the user confirms, it uses one open connection
    ''' and deletes each selected row by its ID in column 0. If CheckBox1 is ticked, it first
    ''' deletes the file found by the same path rule as double-click, without the Archivio Email
    ''' fallback.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.SelectedRows.Count = 0 Then

            ElseIf MsgBox("Sei sicuro di voler eliminare le righe selezionate?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
                conn.Open()

                Dim sqlDelete As String
                Dim cmd As SQLiteCommand
                Dim i As Int32
                Dim archivio As String
                For i = 0 To DataGridView1.SelectedRows.Count - 1
                    If CheckBox1.Checked = True Then

                        If CStr(DataGridView1.SelectedRows(i).Cells(1).Value).IndexOf(".eml") = -1 And CStr(DataGridView1.SelectedRows(i).Cells(1).Value).IndexOf(".msg") = -1 Then
                            archivio = CStr(DataGridView1.SelectedRows(i).Cells(2).Value) & CStr(DataGridView1.SelectedRows(i).Cells(1).Value) & ".msg"
                        Else
                            archivio = CStr(DataGridView1.SelectedRows(i).Cells(2).Value) & CStr(DataGridView1.SelectedRows(i).Cells(1).Value)

                        End If
                        If My.Computer.FileSystem.FileExists(archivio) Then
                            My.Computer.FileSystem.DeleteFile(archivio)

                        End If
                    End If
                    ' The ID is converted with CInt and written into the SQL as an integer
                    ' literal.
                    sqlDelete = "DELETE From  ElencoMail WHERE ID = " & CInt(DataGridView1.SelectedRows(i).Cells(0).Value)
                    cmd = New SQLiteCommand(sqlDelete, conn)
                    cmd.ExecuteNonQuery()
                Next
                conn.Close()
                MsgBox("Archivio aggiornato")
                ' Reloads every row, so an active Cartella filter or text search is dropped.
                Button2.PerformClick()
            End If
        Catch ex As Exception

            ' An exception stops the loop; rows already deleted stay deleted, and the exception
            ' text is shown.
            MsgBox("errore " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears nuovOggetto, confirms, and opens Form13 modally. If a non-empty value comes back, it
    ''' updates Oggetto for each selected ID, then reloads with the current ComboBox1 folder, or
    ''' reloads all rows when that is empty.
    ''' </summary>
    Private Sub ComandiVariToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComandiVariToolStripMenuItem.Click
        Try
            nuovOggetto = ""
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Selezionare almeno una riga a cui modificare l'oggetto")
            ElseIf MsgBox("Sei sicuro di voler Modificare l'oggetto delle righe selezionate?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Form13.ShowDialog()
                If nuovOggetto <> "" Then
                    Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
                    conn.Open()

                    Dim sqlUpdate As String
                    Dim cmd As SQLiteCommand
                    Dim i As Int32

                    For i = 0 To DataGridView1.SelectedRows.Count - 1
                        ' The value passes through Form2.Rimpiazza and is then placed inside
                        ' single quotes in the SQL text.
                        sqlUpdate = "UPDATE ElencoMail SET Oggetto = '" & Form2.Rimpiazza(nuovOggetto) & "' WHERE ID = " & CInt(DataGridView1.SelectedRows(i).Cells(0).Value)
                        cmd = New SQLiteCommand(sqlUpdate, conn)
                        cmd.ExecuteNonQuery()
                    Next
                    conn.Close()
                    MsgBox("Archivio aggiornato")
                    If ComboBox1.Text = "" Then
                        Button2.PerformClick()
                    Else
                        filtra("Cartella", ComboBox1.Text)
                    End If
                Else
                End If
            End If
        Catch ex As Exception

            MsgBox("errore " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each width followed by "\"; widths 40 and 120 give "40\120\". StreamWriter overwrites
    ''' Col.txt, and larg is updated at once, so the next fill uses the new widths without
    ''' restarting.
    ''' </summary>
    Private Sub SalvaLarghezzaColonneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaLarghezzaColonneToolStripMenuItem.Click

        Dim wr As New StreamWriter(Application.StartupPath & "\Col.txt")
        Dim i As Int16
        Dim col As String = ""
        For i = 0 To DataGridView1.ColumnCount - 1
            col = col + CStr(DataGridView1.Columns(i).Width) + "\"
        Next
        wr.WriteLine(col)
        wr.Close()
        larg = col.Split("\"c)
        MsgBox("Larghezza Colonne salvata")

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Opens Form14 modally; nothing is read back from it here.
        Form14.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works like the Oggetto edit, but sets Cartella from nuovaCartella after Form15 closes.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Try
            nuovaCartella = ""
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Selezionare almeno una riga a cui modificare la cartella")
            ElseIf MsgBox("Sei sicuro di voler Modificare la cartella delle righe selezionate?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Form15.ShowDialog()
                If nuovaCartella <> "" Then
                    Dim conn As New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
                    conn.Open()

                    Dim sqlUpdate As String
                    Dim cmd As SQLiteCommand
                    Dim i As Int32

                    For i = 0 To DataGridView1.SelectedRows.Count - 1
                        sqlUpdate = "UPDATE ElencoMail SET Cartella = '" & Form2.Rimpiazza(nuovaCartella) & "' WHERE ID = " & CInt(DataGridView1.SelectedRows(i).Cells(0).Value)
                        cmd = New SQLiteCommand(sqlUpdate, conn)
                        cmd.ExecuteNonQuery()
                    Next
                    conn.Close()
                    MsgBox("Archivio aggiornato")
                    If ComboBox1.Text = "" Then
                        Button2.PerformClick()
                    Else
                        filtra("Cartella", ComboBox1.Text)
                    End If
                Else
                End If
            End If
        Catch ex As Exception

            MsgBox("errore " & ex.ToString)
        End Try
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' Opens Form16 modally; nothing is read back from it here.
        Form16.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

    End Sub
    ''' <summary>
    ''' Writes one header line of column names, then one line per grid row, with fields separated by
    ''' ";" and the trailing ";" removed, and a field holding ";", a quote or a line break quoted.
    ''' An existing file at that path is overwritten.
    ''' </summary>
    Public Sub espcsv(ByVal file As String)
        Dim i, a As Integer
        Dim riga As String = ""
        Dim campo As String
        Dim wr As New StreamWriter(file, False)
        For a = 0 To DataGridView1.Columns.Count - 1
            ' The header uses each column's Name, not its HeaderText.
            riga = riga & DataGridView1.Columns(a).Name & ";"
        Next
        riga = riga.Substring(0, riga.Length - 1)
        wr.WriteLine(riga)
        For a = 0 To DataGridView1.Rows.Count - 1
            riga = ""
            For i = 0 To DataGridView1.Columns.Count - 1
                ' DBNull cells become empty fields, while a cell whose Value is Nothing makes
                ' ToString throw.
                campo = DataGridView1.Rows(a).Cells(i).Value.ToString
                ' Quotes inside the field are doubled, and the field is wrapped in quotes; for
                ' example, a;b"c becomes "a;b""c".
                If campo.IndexOfAny({";"c, """"c, vbCr(0), vbLf(0)}) <> -1 Then campo = """" & campo.Replace("""", """""") & """"
                riga = riga & campo & ";"
            Next
            riga = riga.Substring(0, riga.Length - 1)
            wr.WriteLine(riga)
        Next
        wr.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub InFoglioCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InFoglioCSVToolStripMenuItem.Click


        ' cartEsp is read only after Form18 closes. The success message appears only if espcsv
        ' returns without throwing.
        Form18.ShowDialog()
        espcsv(cartEsp & "\TabellaGestrEmail.csv")
        MsgBox("esportazione eseguita correttamente")

    End Sub

    Private Sub InDatabaseAccessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InDatabaseAccessToolStripMenuItem.Click
        Try
            ' Form19 opens without blocking, and any exception from showing it is ignored.
            Form19.Show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Sets the tooltip to the folder text currently shown in ComboBox1.
        ToolTip1.SetToolTip(ComboBox1, ComboBox1.Text)
    End Sub
End Class
