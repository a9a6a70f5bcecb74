''' <summary>
''' Checks the state a first start produces: the instrument list and its default, labels filled in
''' from the program and from LocalData, the quick reference, and the age prompt. The splash test
''' builds the splash screen on its own and expects a released Space key to close and dispose it.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FormLoadsInstrumentsLabelsAndQuickReference()
        Dim form = FirstStart()

        Assert.Equal({"Ludlum 44-2", "Captus 3000", "TPM-903B", "Exposure Rate"}, form.cmboInstrument.Items.Cast(Of String)())
        Assert.Equal("Ludlum 44-2", form.cmboInstrument.Text)
        Assert.Equal("Version 1.1.7", form.lblVersion.Text)
        Assert.Equal(LocalData & "Clients/", form.lblPath.Text)
        Assert.StartsWith("ICAT Quick Reference", form.rtfQuickHelp.Text)
        Assert.Equal("Energy windows for Ludlum 44-2", form.lblEW_Title.Text)
        Assert.Equal("Select Age", form.cboAge.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SplashShowsTheVersionAndAKeyClosesIt()
        Dim splash As New Global.ICAT.SplashScreen()
        splash.Show()
        Application.DoEvents()
        Assert.Equal("Version 1.1.7", splash.lblVersion.Text)

        Raise(splash, "OnKeyUp", New KeyEventArgs(Keys.Space))
        Assert.True(splash.IsDisposed)
    End Sub
End Class
