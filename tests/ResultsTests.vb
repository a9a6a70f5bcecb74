''' <summary>
''' Checks the results panel after a calculation and what the form keeps or clears afterwards. Each
''' test enters a complete case through EnterGoodInput and needs Calculate to return no message. It
''' then compares the result boxes with the model's output file through ModelResults, or checks
''' which fields New Patient and Reset Incident clear. The last test closes the form and calls Start
''' rather than FirstStart, so LocalData survives and the next form shows the settings of the last
''' calculation.
''' </summary>
Public Class ResultsTests
    <Fact>
    Public Sub UnitsSwitchBetweenConventionalAndSI()
        Dim form = FirstStart()
        EnterGoodInput(form)
        Assert.Equal("", Calculate(form))
        With form
            .rbResultsUnits_SI.Checked = True
            ' SI matches column 1 of the output file. Trimming drops any padding the boxes add.
            Assert.Equal(ModelResults(1), {.txtResults_Intake.Text.Trim(), .txtResults_CED_Now.Text.Trim(), .txtResults_CED_Lifetime.Text.Trim()})
            Assert.Equal({"MBq", "mSv", "mSv"}, {.lblResults_Intake_Units.Text, .lblResults_CED_Now_Units.Text, .lblResults_CED_Lifetime_Units.Text})

            .rbResultsUnits_rem.Checked = True
            Assert.Equal(ModelResults(2), {.txtResults_Intake.Text.Trim(), .txtResults_CED_Now.Text.Trim(), .txtResults_CED_Lifetime.Text.Trim()})
            Assert.Equal({"μCi", "rem", "rem"}, {.lblResults_Intake_Units.Text, .lblResults_CED_Now_Units.Text, .lblResults_CED_Lifetime_Units.Text})
            ' With the intake two days back, the cumulative label stays hidden.
            Assert.False(.lblCumulative.Visible)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub PresentDoseIsBlankedPastThirtyDaysSinceIntake()
        Dim form = FirstStart()
        EnterGoodInput(form)
        With form
            .dtExposureDate.Value = DateTime.Now.AddDays(-35)
            ' Intake is 25 days before the scan but 35 days before now. The dose-now box comes out
            ' empty while the committed dose and the cumulative label are shown.
            .dtScanDate.Value = DateTime.Now.AddDays(-10)
            Assert.Equal("", Calculate(form))
            Assert.Equal("", .txtResults_CED_Now.Text)
            Assert.NotEqual("", .txtResults_CED_Lifetime.Text)
            Assert.True(.lblCumulative.Visible)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub NextClientClearsTheClientAndKeepsTheIncident()
        Dim form = FirstStart()
        EnterGoodInput(form)
        Assert.Equal("", Calculate(form))
        With form
            .txtNotes.Text = "seen at the shelter"
            .cmdNewPatient.PerformClick()
            ' New Patient empties the client fields and results and puts the age prompt back.
            Assert.Equal({"", "", "", "", "", "Select Age"}, {.txtLastName.Text, .txtFirstName.Text, .txtCountAnt.Text, .txtNotes.Text, .txtResults_Intake.Text, .cboAge.Text})
            Assert.False(.rbSexFemale.Checked)
            Assert.False(.rbDistance2.Checked)
            Assert.False(.cmdPrint.Enabled)
            Assert.True(.rbCs137.Checked)
            Assert.True(.rbInhalation.Checked)
            ' The incident fields, nuclide, intake mode and background, are kept.
            Assert.Equal("50", .txtBGroundAnt.Text)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub ClearIncidentDataClearsIncidentAndClient()
        Dim form = FirstStart()
        EnterGoodInput(form)
        Assert.Equal("", Calculate(form))
        With form
            ' The custom set is chosen so the reset can be seen returning to the P set.
            .rbEW_C.Checked = True
            .cmdResetIncident.PerformClick()
            Assert.False(.rbCs137.Checked Or .rbInhalation.Checked Or .rbLung1.Checked Or .rbChest.Checked)
            Assert.Equal({"", "", ""}, {.txtBGroundAnt.Text, .txtCountAnt.Text, .txtLastName.Text})
            ' The exposure date resets to midnight on 1 January of the current year.
            Assert.Equal(New DateTime(Now.Year, 1, 1), .dtExposureDate.Value.Date)
            Assert.Equal(TimeSpan.Zero, .dtExposureTime.Value.TimeOfDay)
            Assert.True(.rbEW_P.Checked)
            Assert.False(.cmdPrint.Enabled)
            Assert.Equal("Ludlum 44-2", .cmboInstrument.Text)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub QuickReferenceTabShowsTheShippedText()
        Dim form = FirstStart()
        form.TabControl1.SelectedTab = form.TabPageQRef
        Application.DoEvents()
        Assert.True(form.rtfQuickHelp.Visible)
        Assert.Contains("Energy Windows tab", form.rtfQuickHelp.Text)
        Assert.Contains("Click Calculate Results.", form.rtfQuickHelp.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SettingsOfTheLastCalculationComeBackAtTheNextStart()
        Dim form = FirstStart()
        EnterGoodInput(form)
        With form
            ' Each setting is changed before calculating, since the settings come back from the
            ' last calculation.
            .cmboInstrument.Text = "Captus 3000"
            .rbIr192.Checked = True
            .rbIngestion.Checked = True
            .rbResultsUnits_SI.Checked = True
            .txtBGroundAnt.Text = "40"
            .txtCountAnt.Text = "500"
            .rbDistance2.Checked = True
            Assert.Equal("", Calculate(form))
        End With
        form.Close()

        form = Start()
        With form
            Assert.Equal("Captus 3000", .cmboInstrument.Text)
            Assert.True(.rbIr192.Checked)
            Assert.True(.rbIngestion.Checked)
            Assert.True(.rbResultsUnits_SI.Checked)
            Assert.Equal("40", .txtBGroundAnt.Text)
            ' The client's name is not restored, though the background is.
            Assert.Equal("", .txtLastName.Text)
        End With
        form.Close()
    End Sub
End Class
