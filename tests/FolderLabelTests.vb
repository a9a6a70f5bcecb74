Imports System.IO
Imports System.Runtime.InteropServices

Public Class FolderLabelTests
    <DllImport("libc")>
    Private Shared Function dup(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")>
    Private Shared Function dup2(ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    End Function

    ''' <summary>
    ''' The stand-in file manager lists the folder on the standard output it inherits, which the
    ''' test points at a file while it clicks.
    ''' </summary>
    <Fact>
    Public Sub ClickOpensThePatientFolderInTheFileManager()
        Dim form = FirstStart()
        File.WriteAllText(LocalData & "Clients/Roe_Ann_260101_1.TXT", "")
        Dim listing As String = Path.GetTempFileName()
        Dim output As New FileStream(listing, FileMode.Open, FileAccess.Write)
        Dim saved As Integer = dup(1)
        dup2(output.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
        Try
            Click(form.lblPath)
        Finally
            dup2(saved, 1)
            output.Close()
        End Try

        WaitUntil(Function() File.ReadAllText(listing).Contains("Roe_Ann_260101_1.TXT"), 10)
        Assert.Equal(LocalData & "Clients/", form.lblPath.Text)
        Assert.Equal("Roe_Ann_260101_1.TXT", File.ReadAllText(listing).Trim())
        form.Close()
    End Sub
End Class
