' Stand-in for the Jet OLE DB provider that System.Data.OleDb opens on Windows; this machine has
' no Jet engine. The classes are compiled into GestEmail2 and take precedence over System.Data's.
' They hand the work on to System.Data.SQLite, on the file that "Data Source=" names, so the
' Access file ships as an SQLite database with the same ElencoMail table.

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Connessione As SQLiteConnection

        Public Sub New(ByVal connectionString As String)
            Dim file As String = ""
            For Each parte As String In connectionString.Split(";"c)
                If parte.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then file = parte.Trim.Substring(12)
            Next
            Connessione = New SQLiteConnection("Data Source=" & IO.Path.GetFullPath(file))
        End Sub

        Public Sub Open()
            Connessione.Open()
        End Sub

        Public Sub Close()
            Connessione.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Comando As SQLiteCommand

        Public Sub New(ByVal sql As String, ByVal connessione As OleDbConnection)
            Comando = New SQLiteCommand(sql, connessione.Connessione)
        End Sub

        Public ReadOnly Property Parameters() As SQLiteParameterCollection
            Get
                Return Comando.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Comando.ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Adattatore As SQLiteDataAdapter

        Public Sub New(ByVal sql As String, ByVal connessione As OleDbConnection)
            Adattatore = New SQLiteDataAdapter(sql, connessione.Connessione)
        End Sub

        Public Function Fill(ByVal ds As DataSet) As Integer
            Return Adattatore.Fill(ds)
        End Function
    End Class
End Namespace
