''' <summary>
''' Imports e-mail files from a chosen folder into the ElencoMail table of a SQLite database kept
''' next to the program, parsing .eml headers as plain text and opening .msg files through Outlook.
''' Button2 drives the run: for each file it extracts sender, recipient, subject and date and hands
''' them to aggiornaDB, which inserts a row only when no row with that file name exists and then
''' increments the counter in TextBox3. When parsing throws, Aggiornamento retries the file as raw
''' ASCII text before the error is appended to Errori.txt in the same folder. TextBox1 (folder) and
''' TextBox2 (current file name) are shared state that the parsers, the fallback and the error log
''' all read. On load, captions may be replaced from a language file.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FBD1.ShowDialog()
        ' TextBox1 is the folder every other handler reads, as import source and as the home of
        ' Errori.txt and the temp folder.
        TextBox1.Text = FBD1.SelectedPath
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If System.IO.Directory.Exists(TextBox1.Text) Then
            ' The settings file is read by line position: the second line decides whether .msg
            ' sender addresses are stored, and only the exact text "True" blanks them.
            Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\Impostazioni.txt")
            Dim percor As String = objStreamReader.ReadLine()
            Dim eli As String = objStreamReader.ReadLine()
            objStreamReader.Close()
            Dim objApp As Outlook.Application
            ' One Outlook instance serves the whole run and is quit after the loop.
            objApp = New Outlook.Application()
            Dim fns As String
            Dim fnm As String
            Dim eml As String
            Dim msg As Outlook.MailItem

            Dim mittnom As String, mittmail As String, oggett As String
            Dim dest As String, destinamail As String, dat As String
            PB1.Visible = True
            Label2.Visible = True
            ' GetFiles without a pattern returns every file in the top folder only; names with
            ' neither extension fall through both branches without an error.
            Dim fileNames() As String = System.IO.Directory.GetFiles(TextBox1.Text)
            Dim c As Integer = 0
            Dim mittenome As String = ""
            Dim mittemail As String = ""
            Dim destinanome As String = ""
            Dim destimail As String = ""
            Dim ogget As String
            ' Reset before the loop because aggiornaDB adds one per inserted row and the final
            ' message reports this value.
            TextBox3.Text = "0"
            For Each fns In fileNames
                c += 1
                ' With 8 files, the third gives 3 * 100 / 8 = 37.5, which VB rounds to the even
                ' integer 38 when it is assigned to Value.
                PB1.Value = c * 100 / fileNames.Length

                ' Lets the progress bar and TextBox2 repaint during the loop; it also lets other
                ' clicks run before the loop ends.
                Windows.Forms.Application.DoEvents()
                Try
                    ' Drops the folder path and its backslash; TextBox2 then holds the bare name
                    ' that the error log and Aggiornamento read.
                    fnm = fns.Remove(0, TextBox1.Text.Length + 1) 'Far apparire il nome del file senza cartella
                    TextBox2.Text = fnm

                    ' The match is case-sensitive and can fall anywhere in the name, so ".EML" is
                    ' not matched and "a.eml.bak" is.
                    If Not fnm.IndexOf(".eml") = -1 Then
                        ' this is your *.eml file
                        eml = GetHtmlPageSource(fns, Nothing, Nothing) 'Leggo tutto il testo del file
                        ' Adding 2 skips the CR LF, so the text starts at "From:"; cutting at the
                        ' next CR LF keeps that single header line.
                        mittnom = eml.Remove(0, eml.IndexOf(vbCrLf & "From:", StringComparison.OrdinalIgnoreCase) + 2)
                        mittnom = mittnom.Remove(mittnom.IndexOf(vbCrLf))
                        mittenome = mittnom
                        mittenome = mittenome.Replace("From:", "")
                        mittenome = mittenome.Replace("""", "")
                        ' For the line From: "Name" <a@b>, removing "From:" and the quotes leaves
                        ' " Name <a@b>", and this drops the one leading space.
                        If mittenome.Substring(0, 1) = " " Then mittenome = mittenome.Remove(0, 1)

                        ' A sender without "<" has no display name; otherwise the name ends one
                        ' character before "<", so "Name <a@b>" yields "Name".
                        If mittenome.IndexOf("<") = -1 Then
                            mittenome = ""
                        Else
                            If mittenome.IndexOf("<") = 0 Then
                                mittenome = ""
                            Else
                                mittenome = mittenome.Remove(mittenome.IndexOf("<") - 1)
                            End If
                        End If

                        ' Without angle brackets the whole line after "From:" is the address; with
                        ' them only the text between "<" and ">" is kept.
                        If mittnom.IndexOf("<") = -1 Then
                            mittemail = mittnom.Replace("From:", "")
                            If mittemail.Substring(0, 1) = " " Then mittemail = mittemail.Remove(0, 1)
                        Else
                            mittemail = mittnom.Remove(0, mittnom.IndexOf("<") + 1)
                            mittemail = mittemail.Remove(mittemail.IndexOf(">"))
                        End If


                        ' The offset 6 skips CR LF (2), "To:" (3) and one space, so dest starts at
                        ' the recipient text.
                        dest = eml.Remove(0, eml.IndexOf(vbCrLf & "To:", StringComparison.OrdinalIgnoreCase) + 6)
                        dest = dest.Remove(dest.IndexOf(vbCrLf))
                        destinanome = dest.Replace("""", "")
                        If destinanome.IndexOf("<") = -1 Then
                            destinanome = ""
                        Else
                            ' The quotes are gone, and cutting at "<" and the space before it
                            ' leaves Name. The display name is kept only when the line has an
                            ' angle-bracketed address.
                            destinanome = destinanome.Remove(destinanome.IndexOf("<")).TrimEnd
                        End If
                        ' As for the sender, the address is the text between "<" and ">" or the
                        ' whole line when there are no brackets.
                        If dest.IndexOf("<") = -1 Then
                            destimail = dest
                        Else
                            destimail = dest.Remove(0, dest.IndexOf("<") + 1)
                            destimail = destimail.Remove(destimail.IndexOf(">"))
                        End If
                        ' The offset 8 skips CR LF, "Date:" and one space.
                        dat = eml.Remove(0, eml.IndexOf(vbCrLf & "Date:", StringComparison.OrdinalIgnoreCase) + 8)
                        ' The first colon sits between hours and minutes, so keeping it plus five
                        ' characters keeps HH:MM:SS and drops the time zone after it.
                        dat = dat.Remove(dat.IndexOf(":") + 6)
                        ' Removes a leading weekday such as "Mon," so only day, month, year and
                        ' time remain.
                        If Not dat.IndexOf(",") = -1 Then dat = dat.Remove(0, dat.IndexOf(",") + 1)
                        ' CDate parses with the current culture, and ToString writes the date back
                        ' in that culture's format before it is stored.
                        Dim DELLADAT As Date = CDate(dat)
                        dat = DELLADAT.ToString
                        ' The offset 11 skips CR LF, "Subject:" and one space.
                        ogget = eml.Remove(0, eml.IndexOf(vbCrLf & "Subject:", StringComparison.OrdinalIgnoreCase) + 11)
                        ogget = ogget.Remove(ogget.IndexOf(vbCrLf))

                        ' The folder is passed with a trailing backslash and the third column is
                        ' always empty from this path.
                        Call aggiornaDB(fnm, TextBox1.Text & "\", "", mittenome, mittemail, destinanome, destimail, ogget, dat)
                    Else
                        If Not fnm.IndexOf(".msg") = -1 Then

                            msg = Nothing
                            'now msg is open
                            msg = objApp.CreateItemFromTemplate(fns)
                            oggett = msg.Subject

                            If oggett = Nothing Then
                                oggett = ""
                            Else
                                ' Remove(149) keeps the first 149 characters.
                                If oggett.Length > 149 Then oggett = oggett.Remove(149)
                            End If

                            mittnom = msg.SenderName
                            ' Only the text "True" from the settings file blanks the sender
                            ' address; any other value keeps it.
                            If eli = "True" Then
                                mittmail = ""
                            Else
                                mittmail = msg.SenderEmailAddress
                            End If

                            ' Recipients is 1-based; further names and addresses are joined with "
                            ' - ". A message with no recipients makes Item(1) throw, sending the
                            ' file to the catch below.
                            If msg.Recipients.Count = 1 Then
                                dest = msg.Recipients.Item(1).Name
                                destinamail = (msg.Recipients.Item(1).Address)
                            Else
                                dest = msg.Recipients.Item(1).Name
                                destinamail = (msg.Recipients.Item(1).Address)
                                For Me_Recip = 2 To msg.Recipients.Count
                                    dest = dest & " - " & msg.Recipients.Item(Me_Recip).Name
                                    destinamail = destinamail & " - " & (msg.Recipients.Item(Me_Recip).Address)
                                Next

                            End If
                            If dest = Nothing Then dest = ""
                            If destinamail = Nothing Then destinamail = ""

                            If Not msg Is Nothing Then

                                ' SentOn is a Date converted to text for the String parameter;
                                ' olDiscard closes the item without saving anything back to the
                                ' file.
                                Call aggiornaDB(fnm, TextBox1.Text & "\", "", mittnom, mittmail, dest, destinamail, oggett, msg.SentOn)
                                msg.Close(Outlook.OlInspectorClose.olDiscard)

                            End If
                        End If
                    End If

                Catch ex As Exception
                    ' A file that fails both parsers gets two lines in Errori.txt: the fallback's
                    ' own error and then the original one.
                    If Aggiornamento(TextBox1.Text & "\" & TextBox2.Text) Then
                    Else
                        Dim errlog1 As System.IO.FileStream = System.IO.File.Open(TextBox1.Text & "\Errori.txt", System.IO.FileMode.Append)
                        Dim errlog As New System.IO.StreamWriter(errlog1)
                        errlog.WriteLine(TextBox2.Text & " - " & ex.Message)
                        errlog.Close()
                        errlog1.Close()
                    End If
                End Try
            Next


            ' Form1.ling selects the language; any value other than "english" gives the Italian
            ' text.
            If Form1.ling = "english" Then
                MsgBox("Database updated, email added = " & TextBox3.Text)
            Else
                MsgBox("Database Aggiornato, numero di email importate = " & TextBox3.Text)
            End If

            PB1.Visible = False
            Label2.Visible = False

            objApp.Quit()
        Else
            If Form1.ling = "english" Then
                MsgBox("Wrong folder")
            Else
                MsgBox("è stata immessa una cartella non valida")
            End If

        End If
    End Sub

    ''' <summary>
    ''' WebRequest.Create also accepts local file paths, which is how the .eml branch reads a whole
    ''' file as text.
    ''' </summary>
    Function GetHtmlPageSource(ByVal url As String, Optional ByVal username As String = Nothing, Optional ByVal password As String = Nothing) As String
        Dim reader As System.IO.StreamReader = Nothing
        Dim responsestream As System.IO.Stream = Nothing
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(url)
            ' Credentials are attached only when both user name and password are given.
            If username IsNot Nothing AndAlso password IsNot Nothing Then request.Credentials = New System.Net.NetworkCredential(username, password)
            Dim response As System.Net.WebResponse = request.GetResponse()
            responsestream = response.GetResponseStream()
            reader = New System.IO.StreamReader(responsestream)
            Return reader.ReadToEnd
        Catch ex As Exception
            ' Every failure returns an empty string, so callers see no exception from this method.
            Return ""
        Finally
            If reader IsNot Nothing Then reader.Close()
            If responsestream IsNot Nothing Then responsestream.Close()
        End Try
    End Function

    ''' <summary>
    ''' On confirmation the text found at TextBox1 (a path or URL) is shown in TextBox2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox("Sei sicuro di quello che fai?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            MsgBox("BRAvO")
            TextBox2.Text = GetHtmlPageSource(TextBox1.Text, Nothing, Nothing)
        Else
            MsgBox("Cattivo")

        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim FromFile As String = TextBox1.Text
        Dim reader As New System.IO.FileStream(FromFile, System.IO.FileMode.Open)
        Dim BArray(4096 - 1) As Byte
        ' Reads in 4096-byte blocks; a 10000-byte file gives i = 0, 4096 and 8192, and the last
        ' block is 10000 - 8192 = 1808 bytes.
        For i As Integer = 0 To reader.Length - 1 Step 4096
            If reader.Length - i < 4096 Then
                reader.Read(BArray, 0, reader.Length - i)
            Else
                reader.Read(BArray, 0, 4096)
            End If
            ' Math.Min limits the decode to the bytes of the last, shorter block; ASCII decoding
            ' turns every byte above 127 into "?".
            TextBox2.Text &= System.Text.Encoding.ASCII.GetString(BArray, 0, Math.Min(4096, reader.Length - i))
        Next
        reader.Close()


    End Sub

    ''' <summary>
    ''' Fallback parser for a file name (with folder) that failed in Button2; returns True only
    ''' after aggiornaDB has been called.
    ''' </summary>
    Private Function Aggiornamento(ByVal fil As String) As Boolean
        Dim numero As Integer
        Dim destimail As String
        Dim intestaz As String
        Dim oggetto As String
        Dim mittemail As String
        Dim mittenome As String
        Dim destinanome As String
        Dim data As String
        Dim rigamail As String
        Dim nomeFile As String
        Dim contenut As String
        Dim errlog As System.IO.StreamWriter
        Dim errlog1 As System.IO.FileStream
        Dim nometemp As String
        Try
            System.IO.Directory.CreateDirectory(TextBox1.Text & "\" & "temp")
            mittenome = ""
            mittemail = ""
            destinanome = ""
            destimail = ""
            nomeFile = fil.Remove(0, TextBox1.Text.Length + 1)
            TextBox2.Text = nomeFile
            If nomeFile.IndexOf(".eml") = -1 And nomeFile.IndexOf(".msg") = -1 Then
            Else
                numero += 1
                nometemp = TextBox1.Text & "\" & "temp" & "\" & numero.ToString & ".txt"
                System.IO.File.Copy(fil, nometemp, True)
                Dim objStreamReader As New System.IO.StreamReader(fil, System.Text.Encoding.ASCII)

                contenut = objStreamReader.ReadToEnd
                objStreamReader.Close()
                ' After the CR LF skip, the second Remove drops everything through the first
                ' colon, so "From:" goes whatever spacing follows it.
                intestaz = contenut.Remove(0, contenut.IndexOf(vbCrLf & "From:", StringComparison.OrdinalIgnoreCase) + 2)
                intestaz = intestaz.Remove(0, intestaz.IndexOf(":", StringComparison.OrdinalIgnoreCase) + 1)
                intestaz = intestaz.Remove(intestaz.IndexOf(vbCrLf))

                If intestaz.IndexOf("""") = -1 Then
                    mittenome = intestaz
                Else
                    ' For the line From: "Name" <a@b>, intestaz is ' "Name" <a@b>'; trimming and
                    ' removing one character gives 'Name" <a@b>'.
                    mittenome = intestaz.TrimStart.Remove(0, 1)
                End If

                If mittenome.IndexOf("<") = -1 Then
                    mittenome = ""
                Else
                    If mittenome.IndexOf("""") = -1 Then
                        mittenome = ""
                    Else

                        ' "<" is at 6 in 'Name" <a@b>', so Remove(4) cuts the quote and space and
                        ' leaves "Name"; without a quote the name stays empty.
                        mittenome = mittenome.Remove(mittenome.IndexOf("<") - 2)
                    End If
                End If

                ' Without brackets the whole header text, leading space included, becomes the
                ' address.
                If intestaz.IndexOf("<") = -1 Then
                    mittemail = intestaz
                Else
                    mittemail = intestaz.Remove(0, intestaz.IndexOf("<") + 1)
                    mittemail = mittemail.Remove(mittemail.IndexOf(">"))
                End If

                ' Recipient, date and subject are cut with the same offsets and rules as in
                ' Button2.
                rigamail = contenut.Remove(0, contenut.IndexOf(vbCrLf & "To:", StringComparison.OrdinalIgnoreCase) + 6)
                rigamail = rigamail.Remove(rigamail.IndexOf(vbCrLf))
                destinanome = rigamail.Replace("""", "")
                If destinanome.IndexOf("<") = -1 Then
                    destinanome = ""
                Else
                    destinanome = destinanome.Remove(destinanome.IndexOf("<")).TrimEnd
                End If

                If rigamail.IndexOf("<") = -1 Then
                    destimail = rigamail
                Else
                    destimail = rigamail.Remove(0, rigamail.IndexOf("<") + 1)
                    destimail = destimail.Remove(destimail.IndexOf(">"))
                End If


                data = contenut.Remove(0, contenut.IndexOf(vbCrLf & "Date:", StringComparison.OrdinalIgnoreCase) + 8)
                data = data.Remove(data.IndexOf(":") + 6)
                If Not data.IndexOf(",") = -1 Then data = data.Remove(0, data.IndexOf(",") + 1)
                Dim DELLADAT As Date = CDate(data)
                data = DELLADAT.ToString

                oggetto = contenut.Remove(0, contenut.IndexOf(vbCrLf & "Subject:", StringComparison.OrdinalIgnoreCase) + 11)
                oggetto = oggetto.Remove(oggetto.IndexOf(vbCrLf))

                Call aggiornaDB(nomeFile, TextBox1.Text & "\", "", mittenome, mittemail, destinanome, destimail, oggetto, data)
                Return True

            End If
            ' Reached only when the name has neither extension; the method then returns False.
            MsgBox("Database Aggiornato, numero di email importate = " & TextBox3.Text)

        Catch ex As Exception
            ' Logs under the name in TextBox2, which was set above to the bare file name.
            errlog1 = System.IO.File.Open(TextBox1.Text & "\Errori.txt", System.IO.FileMode.Append)
            errlog = New System.IO.StreamWriter(errlog1)
            errlog.WriteLine(TextBox2.Text & " - " & ex.Message)
            errlog.Close()
            errlog1.Close()
            Return False
        End Try
        ' The success and error paths return before this, so only a file with neither extension
        ' leads to the temp folder being removed.
        Try
            System.IO.Directory.Delete(TextBox1.Text & "\" & "temp", True)
        Catch ex As Exception

        End Try

    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    ''' <summary>
    ''' Inserts one row per file name: a name already in ElencoMail is skipped even when it comes
    ''' from another folder, and the count in TextBox3 grows only on insert.
    ''' </summary>
    Sub aggiornaDB(ByVal nome As String, ByVal percorso As String, ByVal cartella As String, ByVal mittenteNome As String, _
     		ByVal mittenteMail As String, ByVal destinatarioNome As String, ByVal destinatarioMail As String, ByVal oggetto As String, ByVal data As String)

        Dim myCon As System.Data.SQLite.SQLiteConnection
        Dim myCon2 As System.Data.SQLite.SQLiteConnection
        Dim rdr As System.Data.SQLite.SQLiteDataReader
        Dim Query7 As String
        Dim param4 As System.Data.SQLite.SQLiteParameter
        Dim prmt As System.Data.SQLite.SQLiteParameter
        Dim cmd1 As System.Data.SQLite.SQLiteCommand
        Dim cmd As System.Data.SQLite.SQLiteCommand

        Dim ogg As Boolean = False
        Try

            myCon = New System.Data.SQLite.SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
            Query7 = "SELECT * FROM ElencoMail WHERE NomeFile = @nome"
            param4 = New System.Data.SQLite.SQLiteParameter("@nome", DbType.String)
            param4.Value = nome
            cmd = New System.Data.SQLite.SQLiteCommand(Query7, myCon)
            cmd.Parameters.Add(param4)
            myCon.Open()
            rdr = cmd.ExecuteReader()

            ' A match needs the second column of a returned row to equal the name exactly.
            Do While rdr.Read()
                Dim readstring As String = rdr.GetString(1)
                If readstring = nome Then
                    ogg = True
                End If
            Loop
            rdr.Close()
            myCon.Close()

            myCon2 = New System.Data.SQLite.SQLiteConnection("Providername=System.Data.SQLite;Data Source=" & Application.StartupPath & "\DB-Email.s3db")
            myCon2.Open()
            ' Only reached after the reader and first connection are closed; a second connection
            ' performs the insert.
            If ogg = True Then
            Else
                Query7 = "INSERT INTO ElencoMail (NomeFile, Percorso, Cartella, MittenteNome, MittenteMail, DestinatarioNome, DestinatarioMail, Oggetto, Data) VALUES (@nome2 , @percorso, @cartella, @mittenteNome, @mittenteMail, @destinatarioNome, @destinatarioMail, @oggetto, @data)"

                prmt = New System.Data.SQLite.SQLiteParameter("@nome2", DbType.String)

                prmt.Value = nome
                cmd1 = New System.Data.SQLite.SQLiteCommand(Query7, myCon2)
                cmd1.Parameters.Add(prmt)
                cmd1.Parameters.AddWithValue("@percorso", percorso)
                ' Rimpiazza turns ', `, ˆ, ‘ and ’ into '' and this Replace collapses each pair
                ' back, so "It’s" is stored as "It's".
                cmd1.Parameters.AddWithValue("@cartella", Rimpiazza(cartella).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@mittenteNome", Rimpiazza(mittenteNome).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@mittenteMail", Rimpiazza(mittenteMail).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@destinatarioNome", Rimpiazza(destinatarioNome).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@destinatarioMail", Rimpiazza(destinatarioMail).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@oggetto", Rimpiazza(oggetto).Replace("''", "'"))
                cmd1.Parameters.AddWithValue("@data", data)
                cmd1.ExecuteNonQuery()
                ' The count is kept as text and parsed back on each insert.
                TextBox3.Text = CInt(TextBox3.Text) + 1
            End If
            myCon2.Close()

        Catch ex As Exception
            ' Any database failure is logged under the current file name and the file is not
            ' counted.
            Dim errlog1 As System.IO.FileStream = System.IO.File.Open(TextBox1.Text & "\Errori.txt", System.IO.FileMode.Append)
            Dim errlog As New System.IO.StreamWriter(errlog1)
            errlog.WriteLine(TextBox2.Text & " - " & ex.Message)
            errlog.Close()
            errlog1.Close()
        End Try
    End Sub

    Public Function Rimpiazza(ByVal newtesto As String) As String
        ' Every quote-like character becomes two apostrophes, "^" becomes a double quote, and " <
        ' " or " > " with spaces on both sides is removed.
        Dim esti As String = Replace(newtesto, "'", "''")
        esti = Replace(esti, "`", "''")
        esti = Replace(esti, "ˆ", "''")
        esti = Replace(esti, "‘", "''")
        esti = Replace(esti, "’", "''")
        esti = Replace(esti, "^", """")
        esti = Replace(esti, " < ", "", , , CompareMethod.Text)
        esti = Replace(esti, " > ", "", , , CompareMethod.Text)
        ' Replace gives Nothing for an empty text, which would fail the callers' own Replace.
        Return If(esti, "")
    End Function

    ''' <summary>
    ''' Opens one fixed .msg under the program folder as a ReportItem and shows its subject, sender,
    ''' recipients and send time.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim objApp As Outlook.Application
        objApp = New Outlook.Application()
        Dim msg As Outlook.MailItem
        msg = Nothing
        Dim Item As Outlook.ReportItem
        Item = Nothing

        Item = objApp.CreateItemFromTemplate(Application.StartupPath & "\Archivio Email\Test\Anna Rossi   ABC-XYZ-01.01.2007 10.00.00-Read TST 000000 -LC0.msg")

        MsgBox(Item.Subject)
        MsgBox(Item.SenderName & " - " & Item.SenderEmailAddress)
        MsgBox(Item.To)
        MsgBox(Item.SentOn)
        Item.Close(Outlook.OlInspectorClose.olDiscard)
        objApp.Quit()


    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            ' The form starts with Italian captions and only the English file is loaded over them.
            controllalingua("english")
        End If

    End Sub

    Public Sub controllalingua(ByVal lingua As String)
        Dim testo As String
        Dim lineStringLingua As String
        ' Each line of the language file that starts with "Form05" carries a two-digit code at
        ' positions 6 and 7 and the caption from position 8.
        Dim objStreamRead As New System.IO.StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")

        Do
            lineStringLingua = objStreamRead.ReadLine
            If lineStringLingua.IndexOf("Form05") = 0 Then
                ' For "Form0502Browse" the code is "02" and Button1 gets "Browse"; codes 01 to 05
                ' map to the title, Button1, Label1, Button2 and Label2.
                testo = lineStringLingua.Substring(6, 2)
                If testo = "01" Then
                    Me.Text = lineStringLingua.Substring(8)
                Else
                    If testo = "02" Then
                        Button1.Text = lineStringLingua.Substring(8)
                    Else
                        If testo = "03" Then
                            Label1.Text = lineStringLingua.Substring(8)
                        Else
                            If testo = "04" Then
                                Button2.Text = lineStringLingua.Substring(8)
                            Else
                                If testo = "05" Then
                                    Label2.Text = lineStringLingua.Substring(8)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Loop Until objStreamRead.EndOfStream = True

        objStreamRead.Close()
    End Sub


End Class
