''' <summary>
''' Exercises Form4, the grid over ElencoMail: filtering by folder, text search, deleting selected
''' rows with their files, saving column widths, opening a file on double-click, and exporting to
''' CSV and to an Access database. TreRighe seeds three rows under Archivio, two in Lavoro and one
''' in Casa, and Oggetti reads the subject cell of each visible row in grid order. Most tests seed
''' the rows and show the form inside Esegui, then check the database, the files on disk and
''' Messaggi once it returns.
''' </summary>
Public Class Form4Test
    Inherits Prova

    Private Sub TreRighe()
        Riga("a.msg", Archivio, "Lavoro", "Anna Rossi", "Fattura marzo")
        Riga("b.msg", Archivio, "Lavoro", "Bruno Verdi", "Riunione")
        Riga("c.eml", Archivio, "Casa", "Carla Neri", "Cena da Anna")
    End Sub

    Private Function Oggetti(ByVal griglia As DataGridView) As String()
        Return griglia.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(8).Value)).ToArray
    End Function

    <Fact>
    Sub FiltraPerCartellaERipristina()
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   ' The folder combo lists each distinct Cartella once, sorted.
                   Assert.Equal({"Casa", "Lavoro"}, Forms.Form4.ComboBox1.Items.Cast(Of String).ToArray)
                   Assert.Equal(3, Forms.Form4.DataGridView1.RowCount)
                   Forms.Form4.ComboBox1.Text = "Lavoro"
                   Forms.Form4.Button1.PerformClick()
                   Assert.Equal({"Fattura marzo", "Riunione"}, Oggetti(Forms.Form4.DataGridView1))
                   ' Cell 10 holds a Date value, not text, for the first filtered row.
                   Assert.Equal(#3/5/2024 10:20:30 AM#, Forms.Form4.DataGridView1.Rows(0).Cells(10).Value)
                   ' Button2 clears the folder filter, bringing back all three rows.
                   Forms.Form4.Button2.PerformClick()
                   Assert.Equal(3, Forms.Form4.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Sub CercaInTutteLeColonneOInUna()
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   ' Typing filters at once; with no column chosen the text is matched in any
                   ' column regardless of case, so anna finds Anna Rossi as a sender and Cena da
                   ' Anna as a subject.
                   Forms.Form4.TextBox1.Text = "anna"
                   Assert.Equal({"Fattura marzo", "Cena da Anna"}, Oggetti(Forms.Form4.DataGridView1))
                   Forms.Form4.ComboBox4.Text = "MittenteNome"
                   ' With ComboBox4 set to MittenteNome only the sender is searched, so Cena da
                   ' Anna from Carla Neri drops out.
                   Forms.Form4.TextBox1.Text = "Anna"
                   Assert.Equal({"Fattura marzo"}, Oggetti(Forms.Form4.DataGridView1))
                   ' Wildcards and brackets are searched as they are typed.
                   Forms.Form4.TextBox1.Text = "A*n[a"
                   ' No row contains that literal text, so the grid ends up empty.
                   Assert.Empty(Oggetti(Forms.Form4.DataGridView1))
               End Sub)
    End Sub

    <Fact>
    Sub EliminaLeRigheSelezionateEIFile()
        Esegui(Sub()
                   TreRighe()
                   ' Creates the file for a.msg so the delete has a real file to remove.
                   File.WriteAllText(Archivio & "a.msg", "")
                   Forms.Form4.Show()
                   Forms.Form4.DataGridView1.ClearSelection()
                   Forms.Form4.DataGridView1.Rows(0).Selected = True
                   ' CheckBox1 makes the delete remove the file on disk as well as the row.
                   Forms.Form4.CheckBox1.Checked = True
                   Forms.Form4.Button3.PerformClick()
                   Assert.Equal({"Riunione", "Cena da Anna"}, Oggetti(Forms.Form4.DataGridView1))
               End Sub)
        Assert.False(File.Exists(Archivio & "a.msg"))
        Assert.Equal(2, Sql("SELECT * FROM ElencoMail").Rows.Count)
        ' The confirmation question is recorded first, then the completion message.
        Assert.Equal({"Sei sicuro di voler eliminare le righe selezionate?", "Archivio aggiornato"}, Messaggi)
    End Sub

    <Fact>
    Sub EliminaNienteSeLaRispostaENo()
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   Forms.Form4.DataGridView1.Rows(0).Selected = True
                   Forms.Form4.Button3.PerformClick()
               End Sub, DialogResult.No)
        Assert.Equal(3, Sql("SELECT * FROM ElencoMail").Rows.Count)
    End Sub

    <Fact>
    Sub SalvaLarghezzaColonneELeRiapplica()
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   ' The width is set, saved, then the form is closed and reopened to prove it is
                   ' read back.
                   Forms.Form4.DataGridView1.Columns(1).Width = 222
                   Forms.Form4.SalvaLarghezzaColonneToolStripMenuItem.PerformClick()
                   Forms.Form4.Close()
                   Forms.Form4.Show()
                   Assert.Equal(222, Forms.Form4.DataGridView1.Columns(1).Width)
               End Sub)
        ' Col.txt separates the widths with backslashes, so 222 appears between two of them.
        Assert.Contains("\222\", File.ReadAllText(Path.Combine(Cartella, "Col.txt")))
    End Sub

    <Fact>
    Sub DoppioClicApreIlFileOAvvisaCheManca()
        Esegui(Sub()
                   TreRighe()
                   File.WriteAllText(Archivio & "a.msg", "")
                   Forms.Form4.Show()
                   ' OnCellDoubleClick is not public, so reflection invokes it as a real
                   ' double-click would; exceptions thrown inside arrive wrapped in
                   ' TargetInvocationException.
                   Dim doppioClic = GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Forms.Form4.DataGridView1.Rows(0).Selected = True
                   Dim errore = Assert.Throws(Of Reflection.TargetInvocationException)(Function() doppioClic.Invoke(Forms.Form4.DataGridView1, {New DataGridViewCellEventArgs(1, 0)}))
                   ' The existing a.msg reaches the open attempt, which surfaces here as Access
                   ' denied.
                   Assert.Equal("Access denied", errore.InnerException.Message)
                   Forms.Form4.DataGridView1.Rows(1).Selected = True
                   ' b.msg has no file, so this call does not throw and records the missing-file
                   ' message instead.
                   doppioClic.Invoke(Forms.Form4.DataGridView1, {New DataGridViewCellEventArgs(1, 1)})
                   ' A stale Percorso falls back to "Archivio Email\<Cartella>" beside the program.
                   Riga("d.msg", Archivio & "spostata/", "Lavoro", "Dario", "Vecchia")
                   ' Creates d.msg only under Archivio Email\Lavoro beside the program, not at its
                   ' stored Percorso.
                   File.WriteAllText(Path.Combine(Directory.CreateDirectory(Path.Combine(Cartella, "Archivio Email", "Lavoro")).FullName, "d.msg"), "")
                   Forms.Form4.Close()
                   ' Reopening reloads the grid, so the new row is present at index 3.
                   Forms.Form4.Show()
                   Forms.Form4.DataGridView1.Rows(3).Selected = True
                   errore = Assert.Throws(Of Reflection.TargetInvocationException)(Function() doppioClic.Invoke(Forms.Form4.DataGridView1, {New DataGridViewCellEventArgs(1, 3)}))
                   ' Reaching the open attempt again shows that the fallback folder was used.
                   Assert.Equal("Access denied", errore.InnerException.Message)
               End Sub)
        ' Removes the fallback folder so later tests start without it.
        Directory.Delete(Path.Combine(Cartella, "Archivio Email"), True)
        ' Only b.msg recorded the missing-file message; d.msg was found through the fallback.
        Assert.Equal({"Il file scelto non è più presente nel percorso memorizzato!"}, Messaggi)
    End Sub

    <Fact>
    Sub EsportaInCsvLeRigheDellaGriglia()
        ' Archivio ends in a slash, and trimming it gives the folder typed into Form18, where the
        ' CSV is written.
        Dim dove As String = Archivio.TrimEnd("/"c)
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   Forms.Form4.ComboBox1.Text = "Casa"
                   ' Filters to Casa first, so only the c.eml row is exported, as the two-line
                   ' file confirms.
                   Forms.Form4.Button1.PerformClick()
                   Quando("Form18", Sub(f)
                                        Forms.Form18.TextBox1.Text = dove
                                        Forms.Form18.Button2.PerformClick()
                                    End Sub)
                   Forms.Form4.InFoglioCSVToolStripMenuItem.PerformClick()
               End Sub)
        Dim righe = File.ReadAllLines(dove & "/TabellaGestrEmail.csv")
        ' The header holds all eleven columns joined by semicolons.
        Assert.Equal("ID;NomeFile;Percorso;Cartella;MittenteNome;MittenteMail;DestinatarioNome;DestinatarioMail;Oggetto;Data;DataOrdinabile", righe(0))
        Assert.Equal(2, righe.Length)
        Assert.Contains(";c.eml;" & Archivio & ";Casa;Carla Neri;", righe(1))
    End Sub

    <Fact>
    Sub EsportaInAccessSoloLeRigheNuove()
        Esegui(Sub()
                   TreRighe()
                   Forms.Form4.Show()
                   Forms.Form4.InDatabaseAccessToolStripMenuItem.PerformClick()
                   ' Waits for the first export to end before d.msg is added.
                   Attendi(1500)
                   Riga("d.msg", Archivio, "Casa", "Dario", "Nuova")
                   ' The second export adds only Nuova; the first three rows are not copied twice,
                   ' as the four distinct subjects show.
                   Forms.Form4.InDatabaseAccessToolStripMenuItem.PerformClick()
                   Attendi(1500)
               End Sub)
        Dim access = Sql("SELECT * FROM ElencoMail ORDER BY ID", "email-studio.mdb")
        Assert.Equal({"Fattura marzo", "Riunione", "Cena da Anna", "Nuova"}, access.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Oggetto"))).ToArray)
        Assert.Equal(#3/5/2024 10:20:30 AM#, CDate(access.Rows(0)("Data")))
        Assert.Equal({"Esportazione terminata", "Esportazione terminata"}, Messaggi)
        ' A failed export says so once and stops.
        Sql("ALTER TABLE ElencoMail RENAME TO Vecchia", "email-studio.mdb")
        Try
            Esegui(Sub()
                       Forms.Form4.Show()
                       Forms.Form4.InDatabaseAccessToolStripMenuItem.PerformClick()
                       Attendi(3500)
                   End Sub)
        Finally
            ' The rename is undone even if the run throws, so the mdb keeps its ElencoMail table.
            Sql("ALTER TABLE Vecchia RENAME TO ElencoMail", "email-studio.mdb")
        End Try
        ' Assert.Single proves the error was reported just once.
        Assert.StartsWith("errore ", Assert.Single(Messaggi))
    End Sub
End Class
