''' <summary>
''' Lets the user browse for a folder, shows the chosen path in TextBox1, and on confirmation stores
''' it in Form4.cartEsp, then closes.
''' </summary>
Public Class Form18
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FBD1.ShowDialog()
        TextBox1.Text = FBD1.SelectedPath
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form4.cartEsp = TextBox1.Text
        Me.Close()
    End Sub
End Class
