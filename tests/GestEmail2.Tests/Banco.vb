Imports System.Threading
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test bench: runs each test on its own UI thread, so that the program's default form instances
''' are new for it; lays out a clean program folder; answers the message boxes and dialogs.
''' </summary>
Friend Module Banco
    Friend ReadOnly Cartella As String = System.Windows.Forms.Application.StartupPath
    Friend Archivio, Negozio As String
    Friend Messaggi As New List(Of String)
    Private risposta As DialogResult
    Private dialoghi As New Dictionary(Of String, Action(Of Form))
    Private erroreDialogo As Exception

    ''' <summary>The program's default form instances, as its own code reaches them.</summary>
    Friend ReadOnly Property Forms As GestEmail2.My.MyProject.MyForms
        Get
            Return GestEmail2.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Lays out a fresh program folder: Italian, an empty archive and database, an empty Outlook
    ''' store, and Outlook 2007 registered.
    ''' </summary>
    Friend Sub Nuovo()
        For Each vecchia As String In {Archivio, Negozio}
            If vecchia IsNot Nothing AndAlso Directory.Exists(vecchia) Then Directory.Delete(vecchia, True)
        Next
        For Each f As String In {"P.txt", "EmVe.txt", "Pred.txt", "Col.txt", "Cartella.txt", "sb.txt"}
            File.Delete(Path.Combine(Cartella, f))
        Next
        File.WriteAllText(Path.Combine(Cartella, "Lingua.txt"), "italiano" & vbCrLf)
        Archivio = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Path.GetRandomFileName)).FullName & "/"
        File.WriteAllText(Path.Combine(Cartella, "Impostazioni.txt"), Archivio & vbCrLf)
        Negozio = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Path.GetRandomFileName)).FullName
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", Negozio)
        Registra("Outlook.Application.12")
        Sql("DELETE FROM ElencoMail")
        Sql("DELETE FROM ElencoMail", "email-studio.mdb")
        GestEmail2.Versione = 0
        GestEmail2.Limite = 500
        GestEmail2.EsPred = False
        GestEmail2.Pianificatore.Stop()
    End Sub

    ''' <summary>Runs the test body on a new STA thread and rethrows what it throws.</summary>
    Friend Sub Esegui(ByVal corpo As Action, Optional ByVal rispondi As DialogResult = DialogResult.Yes)
        Messaggi.Clear()
        dialoghi.Clear()
        erroreDialogo = Nothing
        risposta = rispondi
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf RispondiAlleFinestre
                                timer.Start()
                                Try
                                    corpo()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                                timer.Stop()
                                For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList
                                    f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If errore Is Nothing Then errore = erroreDialogo
        If errore IsNot Nothing Then Throw New Exception(errore.ToString, errore)
    End Sub

    ''' <summary>Fills in the named modal form with azione when it opens.</summary>
    Friend Sub Quando(ByVal nomeForm As String, ByVal azione As Action(Of Form))
        dialoghi(nomeForm) = azione
    End Sub

    ''' <summary>Presses the chosen button, or the first one, on each message box and keeps its text.</summary>
    Private Sub RispondiAlleFinestre(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                Dim bottoni = f.Controls.OfType(Of Button).ToList
                Dim scelto = bottoni.FirstOrDefault(Function(b) b.Text.Replace("&", "") = risposta.ToString)
                If scelto Is Nothing Then scelto = bottoni.First
                scelto.PerformClick()
            ElseIf dialoghi.ContainsKey(f.Name) AndAlso f.Modal Then
                Dim azione = dialoghi(f.Name)
                dialoghi.Remove(f.Name)
                ' Run from the dialog's own loop, so that this timer can answer its message boxes.
                f.BeginInvoke(New Action(Sub()
                                             Try
                                                 azione(f)
                                             Catch ex As Exception
                                                 erroreDialogo = ex
                                                 f.Close()
                                             End Try
                                         End Sub))
            End If
        Next
    End Sub

    ''' <summary>Lets the forms handle their pending events and timers.</summary>
    Friend Sub Attendi(Optional ByVal millisecondi As Integer = 300)
        Dim fine As Date = Now.AddMilliseconds(millisecondi)
        Do While Now < fine
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Sets Outlook's CurVer in the registry, or removes it for Nothing.</summary>
    Friend Sub Registra(ByVal curVer As String)
        Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("Outlook.Application", False)
        If curVer IsNot Nothing Then Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("Outlook.Application\CurVer").SetValue("", curVer)
    End Sub

    ''' <summary>Runs a statement, or a query whose table it returns, on a database of the program.</summary>
    Friend Function Sql(ByVal testo As String, Optional ByVal db As String = "DB-Email.s3db") As DataTable
        Dim tabella As New DataTable
        Using adapter As New System.Data.SQLite.SQLiteDataAdapter(testo, "Data Source=" & Path.Combine(Cartella, db))
            adapter.Fill(tabella)
        End Using
        Return tabella
    End Function

    ''' <summary>Adds an ElencoMail row as the program's imports do.</summary>
    Friend Sub Riga(ByVal nome As String, ByVal percorso As String, ByVal cartellaMail As String, ByVal mittente As String, ByVal oggetto As String)
        Using conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & Path.Combine(Cartella, "DB-Email.s3db"))
            conn.Open()
            Dim cmd As New System.Data.SQLite.SQLiteCommand("INSERT INTO ElencoMail (NomeFile, Percorso, Cartella, MittenteNome, MittenteMail, DestinatarioNome, DestinatarioMail, Oggetto, Data) VALUES (@a, @b, @c, @d, 'm@x.it', 'Bruno', 'b@y.it', @e, @f)", conn)
            cmd.Parameters.AddWithValue("@a", nome)
            cmd.Parameters.AddWithValue("@b", percorso)
            cmd.Parameters.AddWithValue("@c", cartellaMail)
            cmd.Parameters.AddWithValue("@d", mittente)
            cmd.Parameters.AddWithValue("@e", oggetto)
            cmd.Parameters.AddWithValue("@f", #3/5/2024 10:20:30 AM#.ToString)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Writes a .msg file with MsgKit. A read message gets MSGFLAG_READ in its PR_MESSAGE_FLAGS,
    ''' which MsgKit leaves clear: the 16-byte property entry (tag 0x0E070003) is patched in place.
    ''' </summary>
    Friend Function Mail(ByVal cartellaMail As String, ByVal mittente As String, ByVal oggetto As String, ByVal inviata As Date, ByVal letta As Boolean, ParamArray destinatari() As String) As String
        Directory.CreateDirectory(cartellaMail)
        Dim file As String = Path.Combine(cartellaMail, oggetto & ".msg")
        Using m As New MsgKit.Email(New MsgKit.Sender(mittente.ToLower.Replace(" ", ".") & "@x.it", mittente), oggetto, False, False, False)
            For Each d As String In destinatari
                m.Recipients.AddTo(d.ToLower & "@y.it", d, MsgKit.Enums.AddressType.Smtp, MsgKit.Enums.MapiObjectType.MAPI_MAILUSER, MsgKit.Enums.RecipientRowDisplayType.MessagingUser)
            Next
            m.SentOn = inviata
            m.ReceivedOn = inviata
            m.BodyText = "Testo di " & oggetto
            m.Save(file)
        End Using
        If letta Then
            Dim dati() As Byte = IO.File.ReadAllBytes(file)
            For i As Integer = 0 To dati.Length - 16 Step 16
                If BitConverter.ToInt32(dati, i) = &HE070003 Then dati(i + 8) = dati(i + 8) Or CByte(1)
            Next
            IO.File.WriteAllBytes(file, dati)
        End If
        Return file
    End Function
End Module

''' <summary>Each test starts in a fresh program folder.</summary>
Public MustInherit Class Prova
    Protected Sub New()
        Nuovo()
    End Sub
End Class
