''' <summary>
''' Advanced search: up to three column and value pairs, handed in order to Form4.filtra.
''' </summary>
Public Class Form16

    ''' <summary>
    ''' Applies the "Form16" lines of the language file: a two-digit code, then the text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form16") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label1.Text = linea.Substring(8)
                    Case "03"
                        Label2.Text = linea.Substring(8)
                    Case "04"
                        Button1.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The filled pairs move up, so filtra gets them in order and "" for the missing ones.
        Dim campi As New List(Of String)
        Dim valori As New List(Of String)
        ' A pair counts only when both its column and its value are filled; pairs are taken in
        ' screen order.
        For Each coppia As Control() In {New Control() {ComboBox1, TextBox1}, New Control() {ComboBox2, TextBox2}, New Control() {ComboBox3, TextBox3}}
            If coppia(0).Text <> "" And coppia(1).Text <> "" Then
                campi.Add(coppia(0).Text)
                valori.Add(coppia(1).Text)
            End If
        Next
        ' With no complete pair, no search runs and the dialog stays open.
        If campi.Count = 0 Then
            MsgBox("Inserire almeno una colonna e il valore da cercare")
            Exit Sub
        End If
        ' Pads to three entries. With only the second and third pairs filled, filtra gets the
        ' texts of ComboBox2 and ComboBox3 first and "" last.
        Do While campi.Count < 3
            campi.Add("")
            valori.Add("")
        Loop
        Form4.filtra(campi(0), valori(0), campi(1), valori(1), campi(2), valori(2))
        ' The dialog closes only after filtra has returned.
        Me.Close()
    End Sub
End Class
