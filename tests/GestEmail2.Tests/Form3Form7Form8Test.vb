''' <summary>
''' Tests of the settings, information and archive-check windows. Form3 saves an archive folder and
''' an option to Impostazioni.txt, or refuses a folder that does not exist. Form7 shows the version
''' and licence state. Form8 lists ElencoMail rows whose file is missing and deletes them once the
''' bench answers Yes to its question. Each test checks files, database rows or message texts after
''' Esegui returns.
''' </summary>
Public Class Form3Form7Form8Test
    Inherits Prova

    <Fact>
    Sub Form3SalvaLaCartellaDiArchivioEOutlook2000()
        Dim nuova As String = Directory.CreateDirectory(Path.Combine(Archivio, "nuovo")).FullName
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.Button2.PerformClick()
                   ' Form3 opens with the folder that Nuovo wrote as Impostazioni.txt's first
                   ' line.
                   Assert.Equal(Archivio, Forms.Form3.TextBox1.Text)
                   Dim impostazioni = Forms.Form3
                   impostazioni.TextBox1.Text = nuova
                   ' The ticked box is saved as the file's second line, "True", and also sets the
                   ' shared version value.
                   impostazioni.CheckBox1.Checked = True
                   impostazioni.Button2.PerformClick()
                   Assert.True(impostazioni.IsDisposed)
               End Sub)
        ' The saved folder gains a trailing backslash.
        Assert.Equal({nuova & "\", "True"}, File.ReadAllLines(Path.Combine(Cartella, "Impostazioni.txt")))
        Assert.Equal("True", GestEmail2.version)
        Assert.Equal({"Impostazioni salvate"}, Messaggi)
    End Sub

    <Fact>
    Sub Form3RifiutaUnaCartellaCheNonEsiste()
        Esegui(Sub()
                   Forms.Form3.Show()
                   Forms.Form3.TextBox1.Text = Path.Combine(Archivio, "nessuna")
                   Forms.Form3.Button2.PerformClick()
               End Sub)
        ' A refused folder leaves the file exactly as Nuovo wrote it.
        Assert.Equal({Archivio}, File.ReadAllLines(Path.Combine(Cartella, "Impostazioni.txt")))
        Assert.Equal({"La cartella indicata non esiste"}, Messaggi)
    End Sub

    <Fact>
    Sub Form7MostraVersioneEStatoDellaLicenza()
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.ToolStripTextBox2.PerformClick()
                   Assert.Equal("Versione di prova", Forms.Form7.Label3.Text)
                   Assert.Equal("Versione " & System.Windows.Forms.Application.ProductVersion, Forms.Form7.Label2.Text)
                   Dim info = Forms.Form7
                   info.Button1.PerformClick()
                   Assert.True(info.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub Form8TrovaEdEliminaLeRigheSenzaFile()
        ' A name with an apostrophe and an accented letter, whose file exists; the "manca" row
        ' next has no file, so exactly one row must be reported.
        Riga("c'è.msg", Archivio, "Casa", "Anna", "Presente")
        File.WriteAllText(Archivio & "c'è.msg", "")
        Riga("manca", Archivio, "Casa", "Bruno", "Assente")
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.Button5.PerformClick()
                   Forms.Form8.Button1.PerformClick()
                   Assert.Equal("Email non presenti sul disco: 1", Forms.Form8.Label1.Text)
                   Assert.EndsWith(" - " & Archivio & "manca.msg", Forms.Form8.ListBox1.Items.Cast(Of String).Single)
                   ' The first press asks, deletes the row and empties the list; the second finds
                   ' nothing and reports zero, the last of the three messages.
                   Forms.Form8.Button2.PerformClick()
                   Assert.Equal(0, Forms.Form8.ListBox1.Items.Count)
                   Forms.Form8.Button2.PerformClick()
               End Sub)
        ' Only the row whose file is on disk survives.
        Assert.Equal({"Presente"}, Sql("SELECT Oggetto FROM ElencoMail").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
        Assert.Equal({"Eliminare dall'archivio le 1 righe senza file?", "Archivio aggiornato", "Email non presenti sul disco: 0"}, Messaggi)
    End Sub
End Class
