' Copies new mail records from a SQLite database into an Access database, with a timer starting
' the work after the form loads. It first reads the highest ID already in the Access ElencoMail
' table. It then fetches the SQLite ElencoMail rows with a greater ID, passes their text through
' Form2.Rimpiazza and inserts each one into Access, advancing PB1. The success path and the error
' path both stop the timer, show a message and close the form.
Imports System.Data.OleDb
Imports System.Data.SQLite

Public Class Form19
    Private Sub Form19_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The work runs on the first tick instead of in Load; both exits of the tick handler stop
        ' the timer, so the export is not repeated.
        Timer1.Start()

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim SQLite_DA As SQLiteDataAdapter
        Dim OleDB_ConnInserimento As OleDbConnection
        Dim SqliteConn As SQLiteConnection
        Dim SQLstring, Strconn As String
        Dim DS, DS2 As DataSet
        Dim OleDB_DA As OleDbDataAdapter
        Dim OleDB_Conn As OleDbConnection


        Dim OleDB_Comando As OleDbCommand
        Dim OleDB_ConnString, mySqlInsert, DestinatarioNome, Oggetto, MittenteNome As String
        Dim iterazione, LastID As Long
        Dim Data As Date
        Try


            ' 1- Recupera il valore più grande del campo ID esistente
            LastID = 0
            DS = New DataSet
            Strconn = "Provider=Microsoft.Jet.OLEDB.4.0;"
            Strconn += "Data Source=" & Application.StartupPath & "\email-studio.mdb;"

            ' Descending order puts the highest ID in the first row, which is read below as
            ' LastID.
            SQLstring = "SELECT * FROM ElencoMail order by ID DESC"
            OleDB_Conn = New OleDbConnection(Strconn)
            OleDB_Conn.Open()
            OleDB_DA = New OleDbDataAdapter(SQLstring, OleDB_Conn)
            OleDB_DA.Fill(DS)
            OleDB_DA = Nothing
            OleDB_Conn.Close()
            OleDB_Conn = Nothing

            ' If the Access table is empty, Rows(0) throws and LastID stays 0, so every SQLite row
            ' with a positive ID is copied; with an Access maximum of 120, only SQLite IDs of 121
            ' and above are fetched.
            Try
                LastID = DS.Tables(0).Rows(0).Item(0)
            Catch ex As Exception

            End Try


            ' 2- Estrae tutti i valori della tabella SQLite superiori in ID e li inserisce nella tab Access

            SqliteConn = New SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")

            SQLstring = "SELECT * FROM ElencoMail WHERE ID > " & LastID
            SQLite_DA = New SQLiteDataAdapter(SQLstring, SqliteConn)
            DS2 = New DataSet
            ' Fill opens the closed SQLite connection itself and closes it again afterwards.
            SQLite_DA.Fill(DS2, "ElencoMail")
            If 1 = 1 Then


                OleDB_ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\email-studio.mdb"
                OleDB_ConnInserimento = New OleDbConnection(OleDB_ConnString)
                OleDB_ConnInserimento.Open()

                PB1.Maximum = DS2.Tables(0).Rows.Count

                For iterazione = 0 To (DS2.Tables(0).Rows.Count) - 1
                    ' The defaults are reset for every row, so a failed read below leaves the 1980
                    ' date or an empty string instead of the previous row's value.
                    Data = CDate("01/01/1980")
                    Oggetto = ""
                    DestinatarioNome = ""
                    MittenteNome = ""
                    Try
                        Oggetto = Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(8))
                    Catch ex As Exception

                    End Try
                    Try
                        DestinatarioNome = Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(6))
                    Catch ex As Exception

                    End Try
                    Try

                        MittenteNome = Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(4))
                    Catch ex As Exception

                    End Try



                    If Oggetto = "" Then Oggetto = " "
                    If DestinatarioNome = "" Then DestinatarioNome = " "
                    If MittenteNome = "" Then MittenteNome = " "

                    ' The date column is converted from its string form; if it cannot be parsed,
                    ' the 1980 default is kept.
                    Try
                        Data = CDate(DS2.Tables(0).Rows(iterazione).Item(9).ToString)
                    Catch ex As Exception

                    End Try

                    mySqlInsert = "INSERT INTO ElencoMail (ID, NomeFile, Percorso, Cartella, MittenteNome, MittenteMail, DestinatarioNome, DestinatarioMail, Oggetto, Data) VALUES (@ID, @NomeFile, @Percorso, @Cartella, @MittenteNome, @MittenteMail, @DestinatarioNome, @DestinatarioMail, @Oggetto, @Data)"

                    OleDB_Comando = New OleDbCommand(mySqlInsert, OleDB_ConnInserimento)

                    With OleDB_Comando


                        ' OleDb binds parameters by position rather than by name, so these calls
                        ' must stay in the same order as the VALUES list.
                        .Parameters.AddWithValue("@ID", DS2.Tables(0).Rows(iterazione).Item(0))
                        ' These fields have no Try of their own, so a failure here goes to the
                        ' outer Catch and ends the whole export.
                        .Parameters.AddWithValue("@NomeFile", Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(1)))
                        .Parameters.AddWithValue("@Percorso", Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(2)))
                        .Parameters.AddWithValue("@Cartella", Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(3)))
                        .Parameters.AddWithValue("@MittenteNome", MittenteNome)
                        .Parameters.AddWithValue("@MittenteMail", Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(5)))
                        .Parameters.AddWithValue("@DestinatarioNome", DestinatarioNome)
                        .Parameters.AddWithValue("@DestinatarioMail", Form2.Rimpiazza(DS2.Tables(0).Rows(iterazione).Item(7)))
                        .Parameters.AddWithValue("@Oggetto", Oggetto)
                        .Parameters.AddWithValue("@Data", Data)


                        ' Each row is inserted on its own, with no transaction; rows written
                        ' before a failure stay in Access, and the next run starts after their
                        ' highest ID.
                        .ExecuteNonQuery()
                    End With


                    PB1.Value = iterazione
                Next

                OleDB_ConnInserimento.Close()

            End If

            ' 3- Fine

            Timer1.Stop()

            MsgBox("Esportazione terminata")

            Me.Close()


        Catch ex As Exception
            Timer1.Stop()
            ' OleDB_Conn is set to Nothing after the first query, so it is closed here only when
            ' the failure happens during that query.
            If OleDB_Conn IsNot Nothing Then OleDB_Conn.Close()
            If OleDB_ConnInserimento IsNot Nothing Then OleDB_ConnInserimento.Close()
            MsgBox("errore " & ex.Message)
            Me.Close()
        End Try

    End Sub

End Class
