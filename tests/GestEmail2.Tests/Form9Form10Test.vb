''' <summary>
''' Tests Form9, which lists the folders of a .pst store in a tree and saves the checked ones as
''' files under Archivio, and Form10, which turns a folder of .msg files into .eml files that Form5
''' can import. The Form9 test opens the dialog through Form1's Button6, then checks the saved
''' files, the rows Form4 shows and that no store stays attached. The Form10 test converts, moves
''' the .msg aside, imports both files and compares the two resulting rows.
''' </summary>
Public Class Form9Form10Test
    Inherits Prova

    Private ReadOnly inviata As Date = #3/5/2024 10:20:30 AM#

    <Fact>
    Sub Form9EstraeLeCartelleDiUnFilePst()
        Dim pst As String = Path.Combine(Archivio, "vecchio.pst")
        Mail(Path.Combine(pst, "Posta in arrivo"), "Anna Rossi", "Fattura", inviata, False, "Bruno")
        Mail(Path.Combine(pst, "Posta inviata"), "Io", "Risposta", inviata, True, "Anna")
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.Button6.PerformClick()
                   Forms.Form9.TextBox1.Text = pst
                   Forms.Form9.Button2.PerformClick()
                   ' The tree lists the store node first, then its folders.
                   Assert.Equal({"vecchio.pst", "Posta in arrivo", "Posta inviata"}, Forms.Form9.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
                   Forms.Form9.TreeView1.Nodes(1).Checked = True
                   Forms.Form9.TreeView1.Nodes(2).Checked = True
                   Forms.Form9.Button3.PerformClick()
                   Forms.Form4.Show()
                   ' Both saved mails are also in ElencoMail, as Form4 shows two rows.
                   Assert.Equal(2, Forms.Form4.DataGridView1.RowCount)
                   ' No store is left attached to the Outlook session after the export.
                   Assert.Equal(0, New Outlook.Application().GetNamespace("MAPI").Folders.Count)
                   ' A path that does not exist opens as a new, empty store.
                   Forms.Form9.TextBox1.Text = Path.Combine(Archivio, "nuovo.pst")
                   Forms.Form9.Button2.PerformClick()
                   Assert.Equal({"nuovo.pst"}, Forms.Form9.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
                   Forms.Form9.TreeView1.Nodes(0).Checked = True
                   ' Exporting the empty store saves nothing, so the second count is 0.
                   Forms.Form9.Button3.PerformClick()
               End Sub)
        ' Each exported folder name becomes a directory under Archivio holding one file.
        Assert.Single(Directory.GetFiles(Archivio & "Posta in arrivo"))
        Assert.Single(Directory.GetFiles(Archivio & "Posta inviata"))
        Assert.Equal({"Esportazione terminata, numero di email salvate = 2", "Esportazione terminata, numero di email salvate = 0"}, Messaggi)
    End Sub

    <Fact>
    Sub Form10ConverteInEmlCheForm5ReimportaUguale()
        Dim dir As String = Path.Combine(Archivio, "msg")
        Mail(dir, "Anna Rossi", "Fattura", inviata, True, "Bruno Bianchi", "Carla")
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.Button7.PerformClick()
                   Forms.Form10.TextBox1.Text = dir
                   Forms.Form10.Button2.PerformClick()
                   ' Moving the .msg away leaves only Fattura.eml in dir, so each import reads a
                   ' single format.
                   File.Move(Path.Combine(dir, "Fattura.msg"), Path.Combine(Archivio, "Fattura.msg"))
                   Forms.Form5.Show()
                   Forms.Form5.TextBox1.Text = dir
                   Forms.Form5.Button2.PerformClick()
                   ' Archivio without its trailing slash, where the moved .msg now sits.
                   Forms.Form5.TextBox1.Text = Archivio.TrimEnd("/"c)
                   Forms.Form5.Button2.PerformClick()
               End Sub)
        Dim righe = Sql("SELECT MittenteNome, MittenteMail, DestinatarioNome, DestinatarioMail, Oggetto, Data FROM ElencoMail ORDER BY NomeFile").Rows
        Assert.Equal({"Anna Rossi", "anna.rossi@x.it", "Bruno Bianchi", "bruno bianchi@y.it", "Fattura", inviata.ToString}, righe(0).ItemArray.Select(Function(v) CStr(v)).ToArray)
        ' The sender name and address of the two rows must match.
        Assert.Equal(righe(0).ItemArray.Take(2).Concat(righe(1).ItemArray.Skip(4)), righe(1).ItemArray.Take(2).Concat(righe(1).ItemArray.Skip(4)))
        ' The converted header carries the date at +0000 and lists every recipient quoted,
        ' separated by commas.
        Assert.StartsWith("Date: Tue, 05 Mar 2024 10:20:30 +0000" & vbCrLf & "From: ""Anna Rossi"" <anna.rossi@x.it>" & vbCrLf & "To: ""Bruno Bianchi"" <bruno bianchi@y.it>, ""Carla"" <carla@y.it>" & vbCrLf, File.ReadAllText(Path.Combine(dir, "Fattura.eml")))
        Assert.Equal("Numero di file convertiti = 1", Messaggi(0))
    End Sub

    <Fact>
    Sub Form10SenzaFileMsgNonConverteNulla()
        Esegui(Sub()
                   Forms.Form10.Show()
                   Forms.Form10.TextBox1.Text = Archivio
                   ' A folder holding no .msg files gives a count of 0.
                   Forms.Form10.Button2.PerformClick()
               End Sub)
        Assert.Equal({"Numero di file convertiti = 0"}, Messaggi)
    End Sub
End Class
