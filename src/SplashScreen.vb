''' <summary>
''' A splash form whose load handler does nothing.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub

End Class
