''' <summary>
''' Nuclide name and associated IF number
''' </summary>
Public Class nuclide
    ''' <summary>
    ''' Pairs a nuclide name with its IF number; both fields stay writable.
    ''' </summary>
    Public name As String
    Public IF_num As Short

    Sub New(ByVal iname As String, ByVal inum As Short)
        Try

            name = iname
            IF_num = inum

        Catch ex As Exception

        End Try
    End Sub
End Class
