''' <summary>
''' Covers the Outlook-based settings: Form11 schedules an extraction of checked folders, Form20
''' saves a destination path for a store or folder, and Form1's menu reports the installed Outlook
''' version. Negozio3 builds a store named Archivio under Negozio as nested directories, and Testi
''' reads the top-level node texts of a tree, which is flat here. Results are checked in the forms
''' after reopening and in the text files beside the program: P.txt, EmVe.txt, Pred.txt and
''' Impostazioni.txt.
''' </summary>
Public Class OutlookTest
    Inherits Prova

    ''' <summary>A store "Archivio" with Posta in arrivo (and Vecchia below it) and Posta inviata.</summary>
    Private Sub Negozio3()
        Directory.CreateDirectory(Path.Combine(Negozio, "Archivio", "Posta in arrivo", "Vecchia"))
        Directory.CreateDirectory(Path.Combine(Negozio, "Archivio", "Posta inviata"))
    End Sub

    Private Function Testi(ByVal tv As TreeView) As String()
        Return tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
    End Function

    <Fact>
    Sub Form11ElencaLeCartelleESalvaLaPianificazione()
        Negozio3()
        Esegui(Sub()
                   Forms.Form11.Show()
                   ' TreeView1 holds the store and its folders depth-first; TreeView2 keeps each
                   ' node's parent path at the same index, empty for the store and the names run
                   ' together for Vecchia.
                   Assert.Equal({"Archivio", "Posta in arrivo", "Vecchia", "Posta inviata"}, Testi(Forms.Form11.TreeView1))
                   Assert.Equal({"", "Archivio", "ArchivioPosta in arrivo", "Archivio"}, Testi(Forms.Form11.TreeView2))
                   Forms.Form11.ComboBox1.Text = "Tutti i giorni/Every Day"
                   Forms.Form11.CheckBox3.Checked = True
                   Forms.Form11.ComboBox6.Text = "5"
                   Forms.Form11.CheckBox4.Checked = True
                   Forms.Form11.TextBox1.Text = "7"
                   Forms.Form11.TreeView1.Nodes(1).Checked = True
                   Forms.Form11.Button1.PerformClick()
                   ' A checked folder is saved as its name, three asterisks, then the store name.
                   Assert.Equal({"Posta in arrivo***Archivio"}, GestEmail2.PCartelle)
                   Forms.Form11.Show()
                   Assert.True(Forms.Form11.TreeView1.Nodes(1).Checked)
                   ' Only the checked folder comes back checked after reopening.
                   Assert.False(Forms.Form11.TreeView1.Nodes(3).Checked)
                   Assert.Equal("5", Forms.Form11.ComboBox6.Text)
               End Sub)
        ' P.txt holds two flags, the day, then the mode (CheckBox3 with ComboBox6 at 5 is stored
        ' as C5), then one line per checked folder.
        Assert.Equal({"False", "False", "Tutti i giorni/Every Day", "C5", "Posta in arrivo***Archivio"}, File.ReadAllLines(Path.Combine(Cartella, "P.txt")))
        ' CheckBox4 and TextBox1 are stored in EmVe.txt as True and 7.
        Assert.Equal({"True", "7"}, File.ReadAllLines(Path.Combine(Cartella, "EmVe.txt")))
        ' With no mode chosen, the folders are still restored.
        Esegui(Sub()
                   Forms.Form11.Show()
                   Forms.Form11.CheckBox3.Checked = False
                   Forms.Form11.Button1.PerformClick()
                   Forms.Form11.Show()
                   Assert.True(Forms.Form11.TreeView1.Nodes(1).Checked)
               End Sub)
    End Sub

    <Fact>
    Sub Form11RifiutaUnGiornoVuoto()
        Esegui(Sub()
                   Forms.Form11.Show()
                   ' Saving with no day chosen is refused, and no P.txt is written.
                   Forms.Form11.Button1.PerformClick()
               End Sub)
        Assert.Equal({"Selezionare il giorno in cui effettuare l'estrazione"}, Messaggi)
        Assert.False(File.Exists(Path.Combine(Cartella, "P.txt")))
    End Sub

    <Fact>
    Sub Form20SalvaIlPercorsoDiUnaCartella()
        Negozio3()
        File.WriteAllText(Path.Combine(Cartella, "Pred.txt"), "")
        Esegui(Sub()
                   Forms.Form20.Show()
                   ' Each line joins store and folder with three asterisks, and Vecchia's line
                   ' starts with its parent's path run together.
                   Assert.Equal({"Archivio", "Archivio***Posta in arrivo", "Archivio***Posta inviata", "ArchivioPosta in arrivo***Vecchia"}, Testi(Forms.Form20.TreeView2))
                   Forms.Form20.TreeView2.Nodes(1).Checked = True
                   Forms.Form20.TextBox2.Text = "/tmp/dest"
                   Forms.Form20.Button1.PerformClick()
                   ' The store's own line leaves its folders' lines alone.
                   Forms.Form20.TreeView2.Nodes(1).Checked = False
                   Forms.Form20.TreeView2.Nodes(0).Checked = True
                   Forms.Form20.Button1.PerformClick()
                   Forms.Form20.Button3.PerformClick()
                   Forms.Form20.Show()
                   ' Button3 writes the list to Pred.txt, and reopening reloads it with the folder
                   ' line first and the store line second.
                   Assert.Equal({"Archivio***Posta in arrivo***/tmp/dest", "Archivio***/tmp/dest"}, Forms.Form20.ListBox1.Items.Cast(Of String).ToArray)
               End Sub)
        Assert.Equal({"Archivio***Posta in arrivo***/tmp/dest", "Archivio***/tmp/dest"}, File.ReadAllLines(Path.Combine(Cartella, "Pred.txt")))
        Assert.Equal({"Dati aggiunti Correttamente", "Dati aggiunti Correttamente", "Dati salvati Correttamente"}, Messaggi)
    End Sub

    <Fact>
    Sub LaVersioneDiOutlookVieneDalRegistro()
        Dim versioni As New List(Of String)
        ' Nothing stands for no registered version; each run's messages and its Impostazioni.txt
        ' lines after the first are joined into one string.
        For Each curVer As String In {Nothing, "Outlook.Application.9", "Outlook.Application.12"}
            Esegui(Sub()
                       Registra(curVer)
                       ' Impostazioni.txt is emptied so that only this run's lines show.
                       File.WriteAllText(Path.Combine(Cartella, "Impostazioni.txt"), "")
                       Forms.Form1.Show()
                       Forms.Form1.VersioneOutlookToolStripMenuItem.PerformClick()
                   End Sub)
            ' Skip(1) drops the first line, so only the version 9 run adds True after its message.
            versioni.Add(String.Join("|", Messaggi) & "|" & String.Join("|", File.ReadAllLines(Path.Combine(Cartella, "Impostazioni.txt")).Skip(1)))
        Next
        Assert.Equal({"Outlook non risulta installato alcune funzioni potrebbero non funzionare correttamente|Outlook non è installato su questo pc|",
                      "Outlook 2000 installato|True",
                      "Outlook 2002 o successivo è installato.|"}, versioni)
    End Sub
End Class
