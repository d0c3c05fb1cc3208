''' <summary>
''' Tests of the main window. Each test runs under Esegui on a fresh program folder and shows the
''' default Form1 instance. They check the startup texts and default archive path, switching
''' language both ways, the language read from Lingua.txt at start, and the two guide menu items,
''' through button texts, the settings files and the collected message-box texts.
''' </summary>
Public Class Form1Test
    Inherits Prova

    <Fact>
    Sub AvvioScriveIlPercorsoPredefinitoEMostraITestiItaliani()
        Esegui(Sub()
                   ' An empty Impostazioni.txt makes startup write the default archive path, the
                   ' program folder followed by "Archivio Email\", which is checked after the
                   ' thread ends.
                   File.WriteAllText(Path.Combine(Cartella, "Impostazioni.txt"), "")
                   Forms.Form1.Show()
                   Attendi()
                   Assert.Equal("Estrai e salva email da outlook", Forms.Form1.Button1.Text)
                   Assert.NotNull(Forms.Form1.Button1.Image)
               End Sub)
        Assert.Equal({Cartella & "\Archivio Email\"}, File.ReadAllLines(Path.Combine(Cartella, "Impostazioni.txt")))
        ' Messaggi holds the text of every message box the bench's timer answered, so empty means
        ' startup showed none.
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Sub PassaAllIngleseEToraAllItaliano()
        Esegui(Sub()
                   Forms.Form1.Show()
                   Forms.Form1.EngilshToolStripMenuItem.PerformClick()
                   Assert.Equal("Extract and save email from Outlook", Forms.Form1.Button1.Text)
                   Assert.Equal("Register software", Forms.Form1.MenuStrip1.Items(0).Text)
                   Assert.Equal("english", File.ReadAllLines(Path.Combine(Cartella, "Lingua.txt"))(0))
                   ' Form4 opened after the switch also comes up in English, since the choice is
                   ' kept in Lingua.txt and not only in Form1.
                   Forms.Form4.Show()
                   Assert.Equal("Reset filters", Forms.Form4.Button2.Text)
                   ' The reference to the English window is kept because switching back closes and
                   ' disposes it; Forms.Form1 then yields a new, visible instance built with the
                   ' Italian texts.
                   Dim inglese = Forms.Form1
                   inglese.ItalianoToolStripMenuItem.PerformClick()
                   Assert.True(inglese.IsDisposed)
                   Assert.True(Forms.Form1.Visible)
                   Assert.Equal("Estrai e salva email da outlook", Forms.Form1.Button1.Text)
               End Sub)
        Assert.Equal("italiano", File.ReadAllLines(Path.Combine(Cartella, "Lingua.txt"))(0))
    End Sub

    <Fact>
    Sub AllAvvioInIngleseITestiVengonoDalFileDellaLingua()
        ' Written before Esegui so the file is in place when Form1 loads; it has no line break but
        ' is still read as the first line.
        File.WriteAllText(Path.Combine(Cartella, "Lingua.txt"), "english")
        Esegui(Sub()
                   Forms.Form1.Show()
                   Assert.Equal("english", Forms.Form1.ling)
                   Assert.Equal("Export scheduling", Forms.Form1.Button8.Text)
               End Sub)
    End Sub

    <Fact>
    Sub LaGuidaApreIlDocumentoSpedito()
        Esegui(Sub()
                   Forms.Form1.Show()
                   ' No program opens documents here: "Access denied" shows the file was found.
                   For Each voce In {Forms.Form1.GuidaInWordToolStripMenuItem, Forms.Form1.GuidaInPDFToolStripMenuItem}
                       Assert.Equal("Access denied", Assert.Throws(Of ComponentModel.Win32Exception)(Sub() voce.PerformClick()).Message)
                   Next
               End Sub)
    End Sub
End Class
