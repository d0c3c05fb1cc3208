''' <summary>
''' Asks Form4 for the new subject of the selected rows.
''' </summary>
Public Class Form13

    ''' <summary>
    ''' Applies the lines of the language file that begin with "Form13": the two characters after
    ''' that prefix pick the control, and the rest of the line is its text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form13") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label1.Text = linea.Substring(8)
                    Case "03"
                        Button1.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form13_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The text goes to Form4 as typed; an empty box hands over an empty string.
        Form4.nuovOggetto = TextBox1.Text
        Me.Close()
    End Sub
End Class
