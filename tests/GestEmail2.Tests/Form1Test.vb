Public Class Form1Test
    Inherits Prova

    <Fact>
    Sub AvvioScriveIlPercorsoPredefinitoEMostraITestiItaliani()
        Esegui(Sub()
                   File.WriteAllText(Path.Combine(Cartella, "Impostazioni.txt"), "")
                   Forms.Form1.Show()
                   Attendi()
                   Assert.Equal("Estrai e salva email da outlook", Forms.Form1.Button1.Text)
                   Assert.NotNull(Forms.Form1.Button1.Image)
               End Sub)
        Assert.Equal({Cartella & "\Archivio Email\"}, File.ReadAllLines(Path.Combine(Cartella, "Impostazioni.txt")))
        Assert.Empty(Messaggi)
    End Sub
End Class
