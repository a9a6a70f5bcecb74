''' <summary>
''' Shows the text from Version on its label when loaded, and closes as soon as any key is released.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim verInfo As New Version
        Try
            lblVersion.Text = verInfo.getVersion
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SplashScreen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Me.Close()
    End Sub
End Class
