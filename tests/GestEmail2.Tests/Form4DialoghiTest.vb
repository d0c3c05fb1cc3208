''' <summary>
''' Drives Form4's menu commands that open the Form13, Form14, Form15 and Form16 dialogs over a
''' three-row archive, then checks both the grid and the ElencoMail table. The constructor seeds
''' a.msg and b.msg in Lavoro under Archivio and c.msg in Casa under a vecchi subfolder. Each test
''' hands the dialog's answers to Quando before clicking the menu item that opens it. Colonna reads
''' one column ordered by NomeFile, so expected arrays follow a, b, c. Cerca wraps a Form16 search
''' and returns the subject cells that Form4 then lists.
''' </summary>
Public Class Form4DialoghiTest
    Inherits Prova

    Public Sub New()
        Riga("a.msg", Archivio, "Lavoro", "Anna Rossi", "Fattura")
        Riga("b.msg", Archivio, "Lavoro", "Bruno Verdi", "Riunione")
        Riga("c.msg", Archivio & "vecchi\", "Casa", "Anna Rossi", "Cena")
    End Sub

    Private Function Colonna(ByVal nome As String) As String()
        ' The column name is joined straight into the SQL, so it must be a real ElencoMail column;
        ' ordering by NomeFile fixes the a, b, c order the asserts rely on.
        Return Sql("SELECT " & nome & " FROM ElencoMail ORDER BY NomeFile").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray
    End Function

    Private Sub SelezionaPrima()
        Forms.Form4.Show()
        ' Clears any default selection so that only the first row, a.msg, is selected when the
        ' command runs.
        Forms.Form4.DataGridView1.ClearSelection()
        Forms.Form4.DataGridView1.Rows(0).Selected = True
    End Sub

    <Fact>
    Sub Form13CambiaLOggettoDelleRigheSelezionate()
        Esegui(Sub()
                   SelezionaPrima()
                   Quando("Form13", Sub(f)
                                        Forms.Form13.TextBox1.Text = "Fattura d'aprile"
                                        Forms.Form13.Button1.PerformClick()
                                    End Sub)
                   Forms.Form4.ComandiVariToolStripMenuItem.PerformClick()
                   ' Cell 8 is Oggetto, and the grid shows the new subject without Form4 being
                   ' reopened.
                   Assert.Equal("Fattura d'aprile", Forms.Form4.DataGridView1.Rows(0).Cells(8).Value)
               End Sub)
        Assert.Equal({"Fattura d'aprile", "Riunione", "Cena"}, Colonna("Oggetto"))
    End Sub

    <Fact>
    Sub Form13ConOggettoVuotoNonCambiaNulla()
        Esegui(Sub()
                   SelezionaPrima()
                   ' Confirms with TextBox1 left empty: the confirmation question is still
                   ' recorded, but no subject changes.
                   Quando("Form13", Sub(f) Forms.Form13.Button1.PerformClick())
                   Forms.Form4.ComandiVariToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal({"Fattura", "Riunione", "Cena"}, Colonna("Oggetto"))
        Assert.Equal({"Sei sicuro di voler Modificare l'oggetto delle righe selezionate?"}, Messaggi)
    End Sub

    <Fact>
    Sub Form15CambiaLaCartellaScegliendoTraQuelleEsistenti()
        Esegui(Sub()
                   SelezionaPrima()
                   Quando("Form15", Sub(f)
                                        ' The combo offers each Cartella once, sorted: Lavoro is
                                        ' on two rows but appears only once.
                                        Assert.Equal({"Casa", "Lavoro"}, Forms.Form15.ComboBox1.Items.Cast(Of String).ToArray)
                                        Forms.Form15.ComboBox1.Text = "Casa"
                                        Forms.Form15.Button1.PerformClick()
                                    End Sub)
                   Forms.Form4.ToolStripMenuItem6.PerformClick()
               End Sub)
        ' Only the selected a.msg moves from Lavoro to Casa.
        Assert.Equal({"Casa", "Lavoro", "Casa"}, Colonna("Cartella"))
    End Sub

    <Fact>
    Sub Form14AggiornaIlPercorsoDeiFile()
        Esegui(Sub()
                   Forms.Form4.Show()
                   Quando("Form14", Sub(f)
                                        ' Form14 lists the distinct Percorso values, and picking
                                        ' Archivio matches two rows, which the message's count of
                                        ' 2 confirms.
                                        Assert.Equal({Archivio, Archivio & "vecchi\"}, Forms.Form14.ComboBox1.Items.Cast(Of String).ToArray)
                                        Forms.Form14.ComboBox1.Text = Archivio
                                        Forms.Form14.TextBox1.Text = "/nuovo"
                                        Forms.Form14.Button2.PerformClick()
                                    End Sub)
                   Forms.Form4.ToolStripMenuItem5.PerformClick()
                   ' Waits before reading the grid, so the path change has been shown.
                   Attendi()
                   ' Cell 2 is Percorso, and a backslash is appended to the typed /nuovo.
                   Assert.Equal("/nuovo\", Forms.Form4.DataGridView1.Rows(0).Cells(2).Value)
               End Sub)
        Assert.Equal({"Archivio aggiornato, righe modificate = 2"}, Messaggi)
        Assert.Equal({"/nuovo\", "/nuovo\", Archivio & "vecchi\"}, Colonna("Percorso"))
    End Sub

    ''' <summary>Searches with Form16's pairs and returns the subjects that Form4 then lists.</summary>
    Private Function Cerca(ParamArray coppie() As String) As String()
        Dim trovati As String() = Nothing
        Esegui(Sub()
                   Forms.Form4.Show()
                   Quando("Form16", Sub(f)
                                        Dim campi = {Forms.Form16.ComboBox1, Forms.Form16.ComboBox2, Forms.Form16.ComboBox3}
                                        Dim valori = {Forms.Form16.TextBox1, Forms.Form16.TextBox2, Forms.Form16.TextBox3}
                                        ' Arguments fill the three column and value boxes in
                                        ' pairs: items 0 and 1 go to the first pair, 2 and 3 to
                                        ' the second; with no arguments the loop runs zero times.
                                        For i As Integer = 0 To coppie.Length \ 2 - 1
                                            campi(i).Text = coppie(2 * i)
                                            valori(i).Text = coppie(2 * i + 1)
                                        Next
                                        Forms.Form16.Button1.PerformClick()
                                        ' Closes the dialog if the search left it open, so the
                                        ' menu click below can return.
                                        If Forms.Form16.Visible Then Forms.Form16.Close()
                                    End Sub)
                   Forms.Form4.ToolStripMenuItem9.PerformClick()
                   trovati = Forms.Form4.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(8).Value)).ToArray
               End Sub)
        Return trovati
    End Function

    <Fact>
    Sub Form16CercaConUnaDueOTreCoppie()
        Assert.Equal({"Fattura", "Cena"}, Cerca("MittenteNome", "Anna Rossi"))
        Assert.Equal({"Fattura"}, Cerca("MittenteNome", "Anna Rossi", "Cartella", "Lavoro"))
        ' An empty value in the first pair does not narrow the result: b.msg's sender is Bruno
        ' Verdi, yet the other two pairs alone pick Riunione.
        Assert.Equal({"Riunione"}, Cerca("MittenteNome", "", "Cartella", "Lavoro", "Oggetto", "Riunione"))
        ' All given pairs must match together, and no row is in Lavoro with subject Riunione from
        ' Anna Rossi.
        Assert.Empty(Cerca("Cartella", "Lavoro", "Oggetto", "Riunione", "MittenteNome", "Anna Rossi"))
    End Sub

    <Fact>
    Sub Form16SenzaCoppieAvvisa()
        Dim trovati = Cerca()
        ' With no pairs the warning is shown and the grid still holds all three rows.
        Assert.Equal(3, trovati.Length)
        Assert.Equal({"Inserire almeno una colonna e il valore da cercare"}, Messaggi)
    End Sub
End Class
