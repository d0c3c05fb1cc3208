Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            controllaAvvio()
        End Sub

        ''' <summary>
        ''' Form1 closes itself to switch to Italian, which ends the message loop, and italianStyle
        ''' opens it again: the program goes on while a window is open.
        ''' </summary>
        Protected Overrides Sub OnRun()
            Do
                MyBase.OnRun()
            Loop While Application.OpenForms.Count > 0
        End Sub
    End Class
End Namespace
