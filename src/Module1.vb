''' <summary>
''' Program-wide state: the licence level, the export limit, the scheduled export read from P.txt
''' and EmVe.txt, and the start-up checks.
''' </summary>
Module Module1
    ' 0 = trial, 1 and 3 = the two registered modes that Registr unlocks.
    Public Versione As Short = 0
    ' The most mails one extraction saves, for Versione 1 and 2. Form1_Load lifts it otherwise.
    Public Limite As Integer = 500
    ' True while Form2 runs a scheduled export by itself.
    Public EsPred As Boolean = False
    ' "True" when Outlook 2000 is installed (Impostazioni.txt line 2).
    Public version As String = ""

    ' P.txt: delete flag, unread flag, day, mode (A time, B minutes after start, C every N
    ' minutes) and the "name***parentpath" folder lines. EmVe.txt: flag and days.
    Public PCancella, PNonLette As Boolean
    Public PGiorno, PModo, PValore As String
    Public PCartelle As New List(Of String)
    Public EmVeAttivo As Boolean
    Public EmVeGiorni As Integer

    Friend WithEvents Pianificatore As New Timer With {.Interval = 1000}
    Private inizio, ultima, giornoA As Date
    Private eseguito As Boolean

    ''' <summary>
    ''' Runs before the main window opens: a registered password in sb.txt sets Versione,
    ''' otherwise the trial runs and, past 30 days, Registr locks the program. P.txt starts the
    ''' scheduler.
    ''' </summary>
    Sub controllaAvvio()
        Dim esito As String = "0"
        If File.Exists(Application.StartupPath & "\sb.txt") Then
            Dim leggiFile As New StreamReader(Application.StartupPath & "\sb.txt")
            esito = controllaPassword(leggiFile.ReadLine, Versione)
            leggiFile.Close()
        End If
        If esito = "1" Or esito = "3" Then
            Versione = CShort(esito)
        Else
            ' Days are counted as Form1.ToolStripTextBox1_Click counts them.
            Dim creazione As Date = My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath).CreationTime
            Dim differenza As TimeSpan = Now.Date.Subtract(creazione.Date)
            If differenza.TotalDays > 30 Then
                Registr.Show()
                Registr.TextBox1.Text = differenza.TotalDays.ToString
                Registr.TextBox2.Text = creaCodice(creazione.ToString)
                Registr.TextBox4.Text = "si"
            End If
        End If
        If File.Exists(Application.StartupPath & "\P.txt") Then
            leggi()
            inizio = Now
            ultima = Now
            eseguito = False
            Pianificatore.Start()
        End If
    End Sub

    ''' <summary>
    ''' The unlock code: letters and digits derived from the text, always the same for the same
    ''' text.
    ''' </summary>
    Function creaCodice(ByVal data As String) As String
        Const segni As String = "ABCDEFGHJKLMNPQRSTUVWXYZ23456789"
        Dim hash() As Byte = Security.Cryptography.MD5.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(data))
        Dim codice As String = ""
        For i As Integer = 0 To 9
            codice &= segni(hash(i) Mod segni.Length)
        Next
        Return codice
    End Function

    ''' <summary>
    ''' Returns "3" or "1" when the password unlocks that mode for this installation, else "0".
    ''' </summary>
    Function controllaPassword(ByVal password As String, ByVal vers As Short) As String
        Dim codice As String = creaCodice(My.Computer.FileSystem.GetDirectoryInfo(Application.StartupPath).CreationTime.ToString)
        If password = creaCodice(codice & "3") Then Return "3"
        If password = creaCodice(codice & "1") Then Return "1"
        Return "0"
    End Function

    ''' <summary>
    ''' Brings the main window back with its Italian designer texts after Form1 closed itself.
    ''' </summary>
    Sub italianStyle()
        Form1.Show()
    End Sub

    ''' <summary>Reads the schedule saved by Form11 into the P* and EmVe* fields.</summary>
    Sub leggi()
        Dim righe() As String = File.ReadAllLines(Application.StartupPath & "\P.txt")
        PCancella = CBool(righe(0))
        PNonLette = CBool(righe(1))
        PGiorno = righe(2)
        PModo = Mid(righe(3), 1, 1)
        PValore = Mid(righe(3), 2)
        PCartelle = New List(Of String)
        For i As Integer = 4 To righe.Length - 1
            PCartelle.Add(righe(i))
        Next
        EmVeAttivo = False
        If File.Exists(Application.StartupPath & "\EmVe.txt") Then
            righe = File.ReadAllLines(Application.StartupPath & "\EmVe.txt")
            EmVeAttivo = CBool(righe(0))
            EmVeGiorni = Val(righe(1))
        End If
    End Sub

    ''' <summary>
    ''' On the chosen day ("Tutti i giorni/Every Day" or the day whose English name follows "/"),
    ''' mode A runs once when the clock reaches the time, B once N minutes after the start, and C
    ''' every N minutes.
    ''' </summary>
    Function daEseguire(ByVal ora As Date) As Boolean
        If PGiorno <> "Tutti i giorni/Every Day" And PGiorno.Substring(PGiorno.IndexOf("/") + 1) <> ora.DayOfWeek.ToString Then Return False
        Select Case PModo
            Case "A"
                Return ora.ToString("HH:mm") = PValore.Replace(".", ":") And giornoA <> ora.Date
            Case "B"
                Return Not eseguito And ora >= inizio.AddMinutes(Val(PValore))
            Case "C"
                Return ora >= ultima.AddMinutes(Val(PValore))
        End Select
        Return False
    End Function

    Private Sub Pianificatore_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pianificatore.Tick
        Dim ora As Date = Now
        If daEseguire(ora) Then
            eseguito = True
            ultima = ora
            giornoA = ora.Date
            EsPred = True
            Form2.Show()
        End If
    End Sub
End Module
