''' <summary>
''' Tests the trial and registration flow: Registr shows the days of use and a code made from the
''' program folder's time, refuses a wrong password, and after thirty days hides the main window.
''' Invecchia moves the folder's last write time back by the given days for the body and restores it
''' in Finally, so other tests see the real time.
''' </summary>
Public Class RegistrTest
    Inherits Prova

    ''' <summary>Ages the program folder's creation time, as the program reads it, for the test body.</summary>
    Private Sub Invecchia(ByVal giorni As Integer, ByVal corpo As Action)
        Dim prima As Date = Directory.GetLastWriteTime(Cartella)
        Try
            Directory.SetLastWriteTime(Cartella, Now.AddDays(-giorni))
            Esegui(corpo)
        Finally
            Directory.SetLastWriteTime(Cartella, prima)
        End Try
    End Sub

    <Fact>
    Sub IlMenuRegistraMostraGiorniECodiceERifiutaUnaPasswordErrata()
        Invecchia(12, Sub()
                          Forms.Form1.Show()
                          Dim principale = Forms.Form1
                          principale.ToolStripTextBox1.PerformClick()
                          ' Opening Registr from the menu disposes Form1.
                          Assert.True(principale.IsDisposed)
                          Assert.True(Forms.Registr.Visible)
                          Assert.Equal("12", Forms.Registr.TextBox1.Text)
                          ' The code shown is creaCodice of the folder time as text, ten uppercase
                          ' letters or digits.
                          Assert.Equal(GestEmail2.creaCodice(Directory.GetLastWriteTime(Cartella).ToString), Forms.Registr.TextBox2.Text)
                          Assert.Matches("^[A-Z0-9]{10}$", Forms.Registr.TextBox2.Text)
                          Forms.Registr.TextBox3.Text = "ABCDEFGHJK"
                          Forms.Registr.Button1.PerformClick()
                          Assert.True(Forms.Registr.Visible)
                      End Sub)
        Assert.Equal({"Password Errata"}, Messaggi)
        Assert.Equal(0, GestEmail2.Versione)
        ' A wrong password leaves Versione at 0 and writes no sb.txt.
        Assert.False(File.Exists(Path.Combine(Cartella, "sb.txt")))
    End Sub

    <Fact>
    Sub DopoTrentaGiorniDiProvaRegistrNascondeLaFinestraPrincipale()
        Invecchia(31, Sub()
                          GestEmail2.controllaAvvio()
                          Forms.Form1.Show()
                          Attendi(1500)
                          Assert.False(Forms.Form1.Visible)
                          Assert.True(Forms.Registr.Visible)
                          ' At 31 days Registr shows the count and hides Form1.
                          Assert.Equal("31", Forms.Registr.TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub EntroITrentaGiorniIlProgrammaSiApre()
        Invecchia(30, Sub()
                          GestEmail2.controllaAvvio()
                          Forms.Form1.Show()
                          Attendi(1500)
                          Assert.True(Forms.Form1.Visible)
                          ' At 30 days the main window stays visible and Registr is not among the
                          ' open forms.
                          Assert.DoesNotContain(Forms.Registr, System.Windows.Forms.Application.OpenForms.Cast(Of Form))
                      End Sub)
    End Sub

    <Fact>
    Sub UnaPasswordSalvataMaSbagliataLasciaLaProva()
        ' Stores a password that is not the one the code expects.
        File.WriteAllText(Path.Combine(Cartella, "sb.txt"), "ABCDEFGHJK")
        Invecchia(40, Sub()
                          GestEmail2.controllaAvvio()
                          ' With the saved password present Registr shows si in TextBox4, yet
                          ' Versione stays at 0.
                          Assert.Equal("si", Forms.Registr.TextBox4.Text)
                      End Sub)
        Assert.Equal(0, GestEmail2.Versione)
    End Sub
End Class
