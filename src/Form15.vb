''' <summary>
''' Asks Form4 for the new folder of the selected rows, listing the folders already stored.
''' </summary>
Public Class Form15

    ''' <summary>
    ''' Applies the "Form15" lines of the language file: a two-digit code, then the text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form15") = 0 Then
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

    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
        ' Cleared before Form4.ritornaDataset receives the Cartella column and this box.
        ComboBox1.Items.Clear()
        Form4.ritornaDataset("Cartella", ComboBox1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A listed folder or a newly typed name is handed to Form4 alike; an empty box hands over
        ' an empty string.
        Form4.nuovaCartella = ComboBox1.Text
        Me.Close()
    End Sub
End Class
