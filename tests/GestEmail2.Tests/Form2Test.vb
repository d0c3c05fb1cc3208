Public Class Form2Test
    Inherits Prova

    ''' <summary>
    ''' In VB, field initialisers run after Prova's constructor, so Negozio already names this
    ''' test's fresh store folder.
    ''' </summary>
    Private ReadOnly inArrivo As String = Path.Combine(Negozio, "Personale", "Posta in arrivo")

    Public Sub New()
        ' Each message is saved as its subject plus ".msg"; True marks it read, and the names
        ' after the date become its recipients.
        Mail(inArrivo, "Anna Rossi", "Fattura", #3/5/2024 10:20:30 AM#, True, "Bruno", "Carla")
        Mail(inArrivo, "Dario Blu", "Riunione: lunedì?", #3/6/2024 9:00:00 AM#, True, "Bruno")
        ' The only unread message in the inbox, so only runs with the unread option include it.
        Mail(inArrivo, "Elena Gialli", "Non letta", #3/7/2024 8:00:00 AM#, False, "Bruno")
        ' A second folder of the same store; it is never ticked, so its message must never reach
        ' the archive.
        Mail(Path.Combine(Negozio, "Personale", "Lavoro"), "Franco", "Altro", #3/8/2024 8:00:00 AM#, True, "Bruno")
    End Sub

    ''' <summary>Opens Form2 from the main window and extracts "Posta in arrivo".</summary>
    Private Sub Estrai(ByVal cancella As Boolean, ByVal nonLette As Boolean, Optional ByVal limite As Integer = 500)
        Forms.Form1.Show()
        ' Limite is the shared cap on messages exported in one run; SiFermaAlLimite passes 1.
        GestEmail2.Limite = limite
        Forms.Form1.Button1.PerformClick()
        ' The tree lists the store and then its folders sorted by name, so "Lavoro" comes before
        ' "Posta in arrivo" and index 2 is the inbox.
        Assert.Equal({"Personale", "Lavoro", "Posta in arrivo"}, Forms.Form2.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        Forms.Form2.TreeView1.Nodes(2).Checked = True
        Forms.Form2.CheckBox1.Checked = cancella
        Forms.Form2.CheckBox2.Checked = nonLette
        Forms.Form2.Button1.PerformClick()
    End Sub

    Private Function Salvate(ByVal dove As String) As String()
        ' Only the names, sorted, so the comparison depends neither on the folder path nor on the
        ' file system's order.
        Return Directory.GetFiles(dove).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray
    End Function

    <Fact>
    Sub EstraeLeEmailLetteNellArchivioENelDatabase()
        Esegui(Sub()
                   Estrai(False, False)
                   ' Second run on the same inbox: it again reports 2 saved, yet the grid then
                   ' shows two rows, so re-extracting adds no duplicate rows.
                   Estrai(False, False)
                   Forms.Form4.Show()
                   Assert.Equal(2, Forms.Form4.DataGridView1.RowCount)
               End Sub)
        Dim dest As String = Archivio & "Posta in arrivo/"
        ' Saved names are sender, sent time as dd.MM.yyyy HH.mm.ss and subject, joined by "-",
        ' with ':' and '?' turned to '_', as "Riunione: lunedì?" becomes "Riunione_ lunedì_".
        Assert.Equal({"Anna Rossi-05.03.2024 10.20.30-Fattura.msg", "Dario Blu-06.03.2024 09.00.00-Riunione_ lunedì_.msg"}, Salvate(dest))
        Dim riga = Sql("SELECT * FROM ElencoMail ORDER BY ID").Rows(0)
        ' Skip(1) drops the ID. The path joins Archivio's "/" with a "\", and recipients' names
        ' and addresses are each joined with " - ".
        Assert.Equal({"Anna Rossi-05.03.2024 10.20.30-Fattura.msg", Archivio & "Posta in arrivo\", "Posta in arrivo", "Anna Rossi", "anna.rossi@x.it", "Bruno - Carla", "bruno@y.it - carla@y.it", "Fattura", #3/5/2024 10:20:30 AM#.ToString}, riga.ItemArray.Skip(1).Select(Function(v) CStr(v)).ToArray)
        ' Without the delete option all three inbox messages stay in the store.
        Assert.Equal(3, Directory.GetFiles(inArrivo).Length)
        Assert.Equal({"Esportazione terminata, numero di email salvate = 2", "Esportazione terminata, numero di email salvate = 2"}, Messaggi)
    End Sub

    <Fact>
    Sub EsportaAncheLeNonLetteECancellaDopo()
        Esegui(Sub() Estrai(True, True))
        Assert.Equal(3, Salvate(Archivio & "Posta in arrivo").Length)
        Assert.Equal(3, Sql("SELECT * FROM ElencoMail").Rows.Count)
        Assert.Empty(Directory.GetFiles(inArrivo))
    End Sub

    <Fact>
    Sub SiFermaAlLimite()
        Esegui(Sub() Estrai(False, False, 1))
        Assert.Equal(1, Sql("SELECT * FROM ElencoMail").Rows.Count)
        Assert.Equal({"Raggiunto il limite di 1 email esportabili", "Esportazione terminata, numero di email salvate = 1"}, Messaggi)
    End Sub

    <Fact>
    Sub LEsportazionePianificataUsaPredTxtESaltaLeEmailRecenti()
        Dim dest As String = Directory.CreateDirectory(Path.Combine(Archivio, "pred")).FullName
        ' The newest message: the inbox now holds four, and only three reach dest, the test name
        ' marking this one as skipped under the EmVe.txt settings.
        Mail(inArrivo, "Gino", "Recente", Now.AddHours(-1), True, "Bruno")
        File.WriteAllLines(Path.Combine(Cartella, "P.txt"), {"False", "True", "Tutti i giorni/Every Day", "C5", "Posta in arrivo***Personale"})
        File.WriteAllLines(Path.Combine(Cartella, "EmVe.txt"), {"True", "2"})
        ' Pred.txt joins store, folder and destination folder with "***", so the scheduled run
        ' saves into dest instead of the archive.
        File.WriteAllLines(Path.Combine(Cartella, "Pred.txt"), {"Personale***Posta in arrivo***" & dest})
        Esegui(Sub()
                   ' With EsPred set, Form2 exports on Show without any clicks and then disposes
                   ' itself, hence the one-second wait before the check.
                   GestEmail2.EsPred = True
                   Dim pianificata = Forms.Form2
                   pianificata.Show()
                   Attendi(1000)
                   Assert.True(pianificata.IsDisposed)
               End Sub)
        Assert.Equal(3, Salvate(dest).Length)
        Assert.Equal(dest & "\", Sql("SELECT Percorso FROM ElencoMail").Rows(0)(0))
        Assert.Equal({"Esportazione terminata, numero di email salvate = 3"}, Messaggi)
    End Sub
End Class
