''' <summary>
''' Supplies the fixed version text that the splash screen displays.
''' </summary>
Public Class Version
    Public ReadOnly Property getVersion() As String
        Get
            Return "Version 1.1.7"
        End Get
    End Property
End Class
