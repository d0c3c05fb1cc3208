''' <summary>
''' Checks Form5's import of a folder of .eml or .msg files into ElencoMail: the fields parsed from
''' each mail, the count message, files already imported being skipped, unreadable files logged to
''' Errori.txt, and a missing folder being refused. Importa shows Form5, types the folder and
''' presses Button2. Campi drops a row's first column, so expected arrays start at NomeFile. Eml
''' builds a minimal message with a fixed date and subject, taking the text after From: and after
''' To: from its arguments.
''' </summary>
Public Class Form5Test
    Inherits Prova

    Private ReadOnly inviata As Date = #3/5/2024 10:20:30 AM#

    Private Sub Importa(ByVal cartellaMail As String)
        Forms.Form5.Show()
        Forms.Form5.TextBox1.Text = cartellaMail
        Forms.Form5.Button2.PerformClick()
    End Sub

    Private Function Campi(ByVal riga As DataRow) As String()
        Return riga.ItemArray.Skip(1).Select(Function(v) CStr(v)).ToArray
    End Function

    <Fact>
    Sub ImportaUnaCartellaDiFileEml()
        Dim dir As String = Path.Combine(Archivio, "eml")
        Directory.CreateDirectory(dir)
        ' The From argument starts with a space, because Eml puts none after From:.
        File.WriteAllText(Path.Combine(dir, "fattura.eml"), Eml(" ""Anna Rossi"" <anna@x.it>", """Bruno Bianchi"" <bruno@y.it>"))
        ' A name without quotes keeps all its letters.
        File.WriteAllText(Path.Combine(dir, "nota.eml"), Eml(" ""Anna Rossi"" <anna@x.it>", "Bruno Bianchi <bruno@y.it>"))
        Esegui(Sub() Importa(dir))
        Dim righe = Sql("SELECT * FROM ElencoMail ORDER BY NomeFile").Rows
        ' Percorso gains a trailing backslash, Cartella stays empty, quotes and angle brackets are
        ' split into name and address, and the date is compared as text.
        Assert.Equal({"fattura.eml", dir & "\", "", "Anna Rossi", "anna@x.it", "Bruno Bianchi", "bruno@y.it", "Fattura marzo", inviata.ToString}, Campi(righe(0)))
        Assert.Equal("Bruno Bianchi", righe(1)("DestinatarioNome"))
        Assert.Equal({"Database Aggiornato, numero di email importate = 2"}, Messaggi)
    End Sub

    <Fact>
    Sub UnMittenteVuotoSiLeggeComeTestoInOgniFile()
        Dim dir As String = Path.Combine(Archivio, "eml")
        Directory.CreateDirectory(dir)
        ' With an empty From both files still import, and each gives the same recipient name
        ' whether or not it is quoted.
        File.WriteAllText(Path.Combine(dir, "a.eml"), Eml("", "Bruno Bianchi <bruno@y.it>"))
        File.WriteAllText(Path.Combine(dir, "b.eml"), Eml("", """Bruno Bianchi"" <bruno@y.it>"))
        Esegui(Sub() Importa(dir))
        Assert.Equal({"Bruno Bianchi", "Bruno Bianchi"}, Sql("SELECT DestinatarioNome FROM ElencoMail ORDER BY NomeFile").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
        Assert.Equal({"Database Aggiornato, numero di email importate = 2"}, Messaggi)
    End Sub

    Private Function Eml(ByVal da As String, ByVal a As String) As String
        Return "Received: from posta" & vbCrLf & "Date: Tue, 05 Mar 2024 10:20:30 +0100" & vbCrLf & "From:" & da & vbCrLf & "To: " & a & vbCrLf & "Subject: Fattura marzo" & vbCrLf & vbCrLf & "Testo" & vbCrLf
    End Function

    <Fact>
    Sub ImportaUnaCartellaDiFileMsgERegistraGliErrori()
        Dim dir As String = Path.Combine(Archivio, "msg")
        Mail(dir, "Anna Rossi", "Fattura", inviata, True, "Bruno", "Carla")
        File.WriteAllText(Path.Combine(dir, "rotto.msg"), "non è un messaggio")
        Esegui(Sub()
                   Importa(dir)
                   ' The second import finds Fattura.msg already stored and adds nothing, as the
                   ' count of 0 shows.
                   Importa(dir)
               End Sub)
        Dim righe = Sql("SELECT * FROM ElencoMail").Rows
        Assert.Equal(1, righe.Count)
        ' Several recipients are joined with a spaced dash in both the name and the address
        ' fields.
        Assert.Equal({"Fattura.msg", dir & "\", "", "Anna Rossi", "anna.rossi@x.it", "Bruno - Carla", "bruno@y.it - carla@y.it", "Fattura", inviata.ToString}, Campi(righe(0)))
        ' The broken file is logged by name followed by a spaced dash and is not imported.
        Assert.StartsWith("rotto.msg - ", File.ReadAllText(Path.Combine(dir, "Errori.txt")))
        Assert.Equal({"Database Aggiornato, numero di email importate = 1", "Database Aggiornato, numero di email importate = 0"}, Messaggi)
    End Sub

    <Fact>
    Sub ConOutlook2000IlMittenteMsgNonHaIndirizzo()
        Dim dir As String = Path.Combine(Archivio, "msg")
        Mail(dir, "Anna Rossi", "Fattura", inviata, True, "Bruno")
        Esegui(Sub()
                   ' The extra True line in Impostazioni.txt selects the Outlook 2000 setting,
                   ' under which the sender address is left empty.
                   File.AppendAllText(Path.Combine(Cartella, "Impostazioni.txt"), "True" & vbCrLf)
                   Importa(dir)
               End Sub)
        Assert.Equal("", Sql("SELECT MittenteMail FROM ElencoMail").Rows(0)(0))
    End Sub

    <Fact>
    Sub RifiutaUnaCartellaCheNonEsiste()
        Esegui(Sub() Importa(Path.Combine(Archivio, "nessuna")))
        Assert.Equal({"è stata immessa una cartella non valida"}, Messaggi)
    End Sub
End Class
