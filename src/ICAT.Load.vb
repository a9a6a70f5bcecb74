Option Explicit On
Imports Microsoft.Win32

Partial Public Class ICAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs init when the form loads; any exception it throws is shown, and the window still
    ''' opens.
    ''' </summary>
    Private Sub ICAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            init()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
