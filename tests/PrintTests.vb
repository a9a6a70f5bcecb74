Imports System.IO

Public Class PrintTests
    ''' <summary>Needs CUPS with the cups-pdf queue (README): it prints into ~/PDF.</summary>
    <Fact>
    Public Sub PrintWritesTheSavedReportToThePrinter()
        Dim form = FirstStart()
        EnterGoodInput(form)
        Assert.Equal("", Calculate(form))
        Dim pdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' Counting the PDFs already there keeps a file left by an earlier run from passing as this
        ' print.
        Dim before As Integer = If(Directory.Exists(pdfFolder), Directory.GetFiles(pdfFolder, "*.pdf").Length, 0)

        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open IsNot form AndAlso open.AcceptButton IsNot Nothing Then
                        timer.Stop()
                        CType(open.AcceptButton, Button).PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        form.cmdPrint.PerformClick()
        timer.Dispose()

        ' The queue writes the PDF after the click returns, so the test waits up to 20 seconds for
        ' a new file.
        WaitUntil(Function() Directory.Exists(pdfFolder) AndAlso Directory.GetFiles(pdfFolder, "*.pdf").Length > before, 20)
        Assert.Equal(before + 1, Directory.GetFiles(pdfFolder, "*.pdf").Length)
        form.Close()
    End Sub
End Class
