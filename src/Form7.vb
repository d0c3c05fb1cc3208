''' <summary>
''' Shows the program's name and version and the state of its licence.
''' </summary>
Public Class Form7

    ''' <summary>
    ''' Applies the "Form07" lines. Code 02 adds the product version after its text, 03 is used only
    ''' for the trial (Versione 0), and 04 only when registered, followed by Versione.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form07") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label2.Text = linea.Substring(8) & " " & Application.ProductVersion
                    Case "03"
                        ' Codes 03 and 04 both write Label3; the Versione tests let just one of
                        ' them apply.
                        If Versione = 0 Then Label3.Text = linea.Substring(8)
                    Case "04"
                        If Versione <> 0 Then Label3.Text = linea.Substring(8) & " " & Versione
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Italian texts are set first so that the English file, read afterwards, can replace
        ' them.
        Label2.Text = "Versione " & Application.ProductVersion
        If Versione = 0 Then
            Label3.Text = "Versione di prova"
        Else
            Label3.Text = "Versione registrata " & Versione
        End If
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
