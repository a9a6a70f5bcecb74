' Keeps the splash screen visible for at least 6000 milliseconds before normal application startup
' continues.
Namespace My

Partial Class MyApplication

    Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
        Me.MinimumSplashScreenDisplayTime = 6000
        Return MyBase.OnInitialize(commandLineArgs)
    End Function

End Class
End Namespace
