' STAND-IN for the file manager explorer.exe, a host program that is not here. Given a folder, it
' lists what the folder holds, one name a line, on its standard output.
Imports System.IO

Module FileManager
    Function Main(ByVal args() As String) As Integer
        Dim folder As String = Join(args, " ")
        If Not Directory.Exists(folder) Then
            Console.Error.WriteLine("No such folder: " & folder)
            Return 1
        End If
        For Each entry As String In Directory.GetFileSystemEntries(folder)
            Console.WriteLine(Path.GetFileName(entry))
        Next
        Return 0
    End Function
End Module
