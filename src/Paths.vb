Public Class Paths
    Private localPath As String = ""
    Private commonPath As String = ""
    Private localPath_Short As String = ""
    Private commonPath_Short As String = ""

    'finds the short version of a path
    Private Declare Function GetShortPathName Lib "kernel32" _
        Alias "GetShortPathNameA" _
        (ByVal lpszLongPath As String, _
        ByVal lpszShortPath As System.Text.StringBuilder, _
        ByVal lBuffer As Int32) As Int32

    ''' <summary>
    ''' Any failure is swallowed, and the paths not yet set stay "".
    ''' </summary>
    Public Sub New()
        Try
            ' The trailing separator lets callers append names directly, as PatientData does with
            ' "Clients". The platform's separator is "\" on Windows.
            Dim sep As String = IO.Path.DirectorySeparatorChar
            localPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & sep & "ICAT" & sep
            commonPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & sep & "ICAT" & sep
            localPath_Short = shortPath(localPath)
            commonPath_Short = shortPath(commonPath)
        Catch ex As Exception
        End Try
    End Sub

    Public Function LocalData() As String
        Return localPath
    End Function

    Public Function LocalData_Short() As String
        Return localPath_Short
    End Function

    Public Function PatientData() As String
        Return localPath & "Clients" & IO.Path.DirectorySeparatorChar
    End Function

    Public Function CommonData() As String
        Return commonPath
    End Function

    Public Function CommonData_Short() As String
        Return commonPath_Short
    End Function

    ''' <summary>
    ''' The first call with no buffer returns the length needed; the second fills sb. A path that
    ''' does not exist gives an empty string. Where kernel32 is not to be had, the path comes back as given.
    ''' </summary>
    Public Function shortPath(ByVal longWinPath As String) As String
        Try
            Dim Length As Integer = GetShortPathName(longWinPath, Nothing, 0)
            Dim sb As New System.Text.StringBuilder(Length)
            GetShortPathName(longWinPath, sb, Length)
            Return sb.ToString()
        Catch ex As DllNotFoundException
            Return longWinPath
        End Try
    End Function

End Class
