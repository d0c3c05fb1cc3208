''' <summary>
''' Checks the schedule read from P.txt: daEseguire decides whether a given time is due, and a
''' schedule saved in Form11 exports by itself once controllaAvvio starts the planner. Pianifica
''' writes a P.txt with the given day and mode, loads it with controllaAvvio and stops the planner,
''' so only the direct calls to daEseguire act.
''' </summary>
Public Class PianificazioneTest
    Inherits Prova

    Private Sub Pianifica(ByVal giorno As String, ByVal modo As String)
        File.WriteAllLines(Path.Combine(Cartella, "P.txt"), {"False", "False", giorno, modo})
        GestEmail2.controllaAvvio()
        GestEmail2.Pianificatore.Stop()
    End Sub

    <Fact>
    Sub LeRegoleDelGiornoDellOraEDegliIntervalli()
        ' A Monday at the scheduled time of 08:30.
        Dim lunedi As Date = #12/7/2026 8:30:00 AM#
        Pianifica("Lunedì/Monday", "A08:30")
        ' Mode A is due only within the scheduled minute: 20 seconds past is due, while one minute
        ' past or the next day is not.
        Assert.True(GestEmail2.daEseguire(lunedi.AddSeconds(20)))
        Assert.False(GestEmail2.daEseguire(lunedi.AddMinutes(1)))
        Assert.False(GestEmail2.daEseguire(lunedi.AddDays(1)))
        Pianifica("Tutti i giorni/Every Day", "A08.30")
        ' Every Day makes Tuesday due as well, with 08.30 written with a dot.
        Assert.True(GestEmail2.daEseguire(lunedi.AddDays(1)))
        Pianifica("Tutti i giorni/Every Day", "B5")
        ' B5 and C10 are intervals: 4 or 9 minutes ahead is not yet due, while 6 or 11 minutes
        ' ahead is.
        Assert.False(GestEmail2.daEseguire(Now.AddMinutes(4)))
        Assert.True(GestEmail2.daEseguire(Now.AddMinutes(6)))
        Pianifica("Tutti i giorni/Every Day", "C10")
        Assert.False(GestEmail2.daEseguire(Now.AddMinutes(9)))
        Assert.True(GestEmail2.daEseguire(Now.AddMinutes(11)))
    End Sub

    <Fact>
    Sub UnaPianificazioneSalvataInForm11EsportaDaSolaAlProssimoAvvio()
        Mail(Path.Combine(Negozio, "Personale"), "Anna Rossi", "Fattura", #3/5/2024 10:20:30 AM#, True, "Bruno")
        ' Near the end of a minute it waits for the next one, so the HH:mm typed below is still
        ' current when the planner checks.
        If Now.Second > 50 Then Threading.Thread.Sleep(11000)
        Esegui(Sub()
                   Forms.Form11.Show()
                   Forms.Form11.ComboBox1.Text = "Tutti i giorni/Every Day"
                   Forms.Form11.RadioButton1.Checked = True
                   Forms.Form11.MTB1.Text = Now.ToString("HH:mm")
                   Forms.Form11.TreeView1.Nodes(0).Checked = True
                   Forms.Form11.Button1.PerformClick()
                   ' Starts the planner from the saved schedule, and the wait gives it time to
                   ' export.
                   GestEmail2.controllaAvvio()
                   Attendi(3000)
               End Sub)
        Assert.Equal(1, Sql("SELECT * FROM ElencoMail WHERE Cartella = 'Personale'").Rows.Count)
        Assert.Equal("Esportazione terminata, numero di email salvate = 1", Messaggi.Last)
    End Sub
End Class
