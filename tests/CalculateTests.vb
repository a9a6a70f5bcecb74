Imports System.IO

''' <summary>
''' Drives the whole Calculate path once with valid entries, then checks that the shown results,
''' their unit labels, the print button and the saved files agree with what the model returned.
''' </summary>
Public Class CalculateTests
    <Fact>
    Public Sub GoodInputGivesTheModelsResultsAndSavesTheReport()
        Dim form = FirstStart()
        EnterGoodInput(form)

        ' An empty string from Calculate means no validation message was raised; every test here
        ' uses that convention.
        Assert.Equal("", Calculate(form))

        Assert.Equal(ModelResults(2)(0), Trim(form.txtResults_Intake.Text))
        Assert.Equal(ModelResults(2)(2), Trim(form.txtResults_CED_Lifetime.Text))
        Assert.Equal("μCi", form.lblResults_Intake_Units.Text)
        Assert.Equal("rem", form.lblResults_CED_Lifetime_Units.Text)
        Assert.True(form.cmdPrint.Enabled)
        ' The report lands in LocalData's Clients folder, named by last name, first name, the day
        ' as yyMMdd and a sequence number; Single fails unless exactly one first report of today
        ' exists.
        Dim report As String = Directory.GetFiles(LocalData & "Clients", "Doe_Jane_" & Now.ToString("yyMMdd") & "_1.TXT").Single()
        Assert.Contains(Trim(form.txtResults_Intake.Text) & " μCi", File.ReadAllText(report))
        Assert.True(File.Exists(LocalData & "PARAMS.DAT"))
        form.Close()
    End Sub
End Class

''' <summary>
''' Checks each rule of Calculate through its exact message text, so rewording any message on the
''' form breaks these assertions.
''' </summary>
Public Class CalculateRulesTests
    <Fact>
    Public Sub EachClickReportsTheFirstMissingEntry()
        ' Starts from an empty form and fills in one entry per click, showing that the checks run
        ' in a fixed order and only the first failing one is reported.
        Dim form = FirstStart()
        With form
            .cmboInstrument.Text = "TPM-903B"
            ' With TPM-903B and no width option chosen, the instrument still counts as
            ' unspecified; switching to Ludlum 44-2 clears that check.
            .rbTP_StandardWidth.Checked = False
            Assert.Equal("The instrument type must be specified.", Calculate(form))
            .cmboInstrument.Text = "Ludlum 44-2"
            Assert.Equal("The principal nuclide must be specified.", Calculate(form))
            .rbCs137.Checked = True
            Assert.Equal("The principal mode of intake (inhalation or ingestion) must be specified.", Calculate(form))
            .rbInhalation.Checked = True
            Assert.Equal("The background count must be specified.", Calculate(form))
            .cboBGroundUnits.Text = "total counts"
            .txtBGroundAnt.Text = "50"
            Assert.Equal("The background count duration must be specified.", Calculate(form))
            .txtBGroundDurationAnt.Text = "1"
            Assert.Equal("The instrument count must be specified.", Calculate(form))
            .txtCountAnt.Text = "500"
            Assert.Equal("The client name must be specified.", Calculate(form))
            .txtLastName.Text = "Doe"
            Assert.Equal("The age of the client must be specified.", Calculate(form))
            .cboAge.Text = "20"
            Assert.Equal("The sex of the client must be specified.", Calculate(form))
            .rbSexFemale.Checked = True
            Assert.Equal("The measured date/time counts must be after the intake date/time.", Calculate(form))
            ' Moving the intake two days back puts it before the measurement and inside the
            ' allowed window, so the distance check is reached next.
            .dtExposureDate.Value = .dtExposureDate.Value.AddDays(-2)
            Assert.Equal("Distance to front of detector must be sprecified.", Calculate(form))
            .rbDistance2.Checked = True
            Assert.Equal("", Calculate(form))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub ElapsedTimeMustBeOneHourToThirtyDays()
        ' Elapsed time is checked at both ends: 31 days and 30 minutes are refused with the
        ' elapsed time in the message, an intake after the measurement gets the ordering message
        ' instead, and exactly one hour passes.
        Dim form = FirstStart()
        EnterGoodInput(form)
        Dim scan As DateTime = form.dtScanDate.Value
        With form
            .dtExposureDate.Value = scan.AddDays(-31)
            Assert.StartsWith("Time elapsed from intake to measured is 31 days.", Calculate(form))
            .dtExposureDate.Value = scan
            .dtExposureTime.Value = scan.AddMinutes(-30)
            Assert.StartsWith("Time elapsed from intake to measured is 30 minutes.", Calculate(form))
            .dtExposureTime.Value = scan.AddMinutes(30)
            Assert.Equal("The measured date/time counts must be after the intake date/time.", Calculate(form))
            .dtExposureTime.Value = scan.AddMinutes(-60)
            Assert.Equal("", Calculate(form))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub BackgroundAboveTheReadingIsRefused()
        Dim form = FirstStart()
        EnterGoodInput(form)
        ' One count above the reading of 500 is enough to refuse, and the print button is left
        ' disabled.
        form.txtBGroundAnt.Text = "501"
        Assert.Equal("Background counts are higher than measured counts.  There is no measureable intake.", Calculate(form))
        Assert.False(form.cmdPrint.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub OtherDistanceMustLieWithinTheInstrumentsDistances()
        Dim form = FirstStart()
        EnterGoodInput(form)
        With form
            .rbDistanceOther.Checked = True
            .txtDistanceOther.Text = "20"
            ' The Leave event is raised by hand, as if the user tabbed away, so the form handles
            ' the typed distance before Calculate reads it.
            Raise(.txtDistanceOther, "OnLeave", EventArgs.Empty)
            Assert.Equal("Distance for Other must be at most 12 inches.", Calculate(form))

            ' For the first instrument the largest other distance is 12 inches; after switching to
            ' Exposure Rate the smallest is 2 inches.
            .cmboInstrument.Text = "Exposure Rate"
            .txtBGroundAnt.Text = "50"
            .txtCountAnt.Text = "500"
            .rbDistanceOther.Checked = True
            .txtDistanceOther.Text = "1"
            Raise(.txtDistanceOther, "OnLeave", EventArgs.Empty)
            Assert.Equal("Distance for Other must be at least 2 inches.", Calculate(form))
            .txtDistanceOther.Text = "6"
            Raise(.txtDistanceOther, "OnLeave", EventArgs.Empty)
            Assert.Equal("", Calculate(form))
            ' The model gets the distance in centimetres: 6 inches times 2.54 is 15.24, written as
            ' 1.524E+01 at the end of the second input line.
            Assert.EndsWith(" 1.524E+01", ModelInput()(1))
        End With
        form.Close()
    End Sub

    ''' <summary>Every reading unit reaches the model as counts per minute.</summary>
    <Fact>
    Public Sub ReadingsAreConvertedToCountsPerMinute()
        Dim form = FirstStart()
        EnterGoodInput(form)
        With form
            .cboBGroundUnits.Text = "total counts"
            .txtBGroundAnt.Text = "1000"
            .txtBGroundDurationAnt.Text = "4"
            .cboCountUnits.Text = "kcpm"
            .txtCountAnt.Text = "2"
            Assert.Equal("", Calculate(form))
            ' 1000 total counts over a duration of 4 gives a background of 250 cpm, and 2 kcpm
            ' gives 2000 cpm; these are the BKG and CPM fields.
            Assert.Contains(" 2.5E+02 2E+03 ", ModelInput()(1))

            .cboCountUnits.Text = "total kcounts"
            .txtCountAnt.Text = "3"
            .txtCountDurationAnt.Text = "2"
            Assert.Equal("", Calculate(form))
            ' 3 total kcounts over a duration of 2 gives 1500 cpm.
            Assert.Contains(" 2.5E+02 1.5E+03 ", ModelInput()(1))

            .cmboInstrument.Text = "TPM-903B"
            .txtBGroundAnt.Text = "1"
            .txtCountAnt.Text = "10"
            Assert.Equal("", Calculate(form))
            ' After switching to TPM-903B, the entries 1 and 10 reach the model as 60 and 600,
            ' sixty times what was typed.
            Assert.Contains(" 6E+01 6E+02 ", ModelInput()(1))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub InputFileCarriesFlagsNumbersAndTwelveHourIntakeTime()
        Dim form = FirstStart()
        EnterGoodInput(form)
        ' The intake is five minutes past midnight and the measurement exactly two days later, so
        ' TLAPS is 2 days.
        Dim intake As DateTime = DateTime.Today.AddDays(-3).AddMinutes(5)
        With form
            .dtExposureDate.Value = intake
            .dtExposureTime.Value = intake
            .dtScanDate.Value = intake.AddDays(2)
            .dtScanTime.Value = intake.AddDays(2)
            Assert.Equal("", Calculate(form))
            ' Flags are written as T or F, numbers in exponent form, and the midnight hour as 12
            ' A; INUC 4 is Cs-137, the fourth entry of the stub model's half-life table.
            Assert.Equal({
                "'LAGE LADULT LMALE LING LPA LWIN LWID LP98' T T F F F F F F",
                "'AGP WGT TLAPS BKG CPM DIST' 2E+01 0E+00 2E+00 5E+01 5E+02 3.048E+01",
                "'Date and time of intake [mm dd yy hh mn [A or P]]' " & intake.ToString("M d yyyy") & " 12 5 A",
                "'NST IPS INUC TYPE' 1 2 4 F",
                "'WINDOW' 5.9 7.3"}, ModelInput())

            .rbIngestion.Checked = True
            .rbPosterior.Checked = True
            .cboAge.Text = "25 or older"
            .rbSexMale.Checked = True
            .rbDistance2.Checked = True
            ' Moving the intake to 14:07 shortens the elapsed time to 48 h minus 14 h 2 min, that
            ' is 33 h 58 min, and 33.967 / 24 gives the 1.4153 days checked below.
            .dtExposureTime.Value = intake.AddHours(14).AddMinutes(2)
            Assert.Equal("", Calculate(form))
            Assert.Equal("'LAGE LADULT LMALE LING LPA LWIN LWID LP98' T T T T T F F F", ModelInput()(0))
            Assert.Equal("'AGP WGT TLAPS BKG CPM DIST' 2.5E+01 0E+00 1.4153E+00 5E+01 5E+02 3.048E+01", ModelInput()(1))
            Assert.EndsWith(" 2 7 P", ModelInput()(2))
            ' Together the changes above turn IPS from 2 to 1 and TYPE from F to G.
            Assert.Equal("'NST IPS INUC TYPE' 1 1 4 G", ModelInput()(3))

            ' Twelve hours and 25 minutes after 00:05 is 12:30, and the noon hour is kept as 12
            ' with P.
            .dtExposureTime.Value = intake.AddHours(12).AddMinutes(25)
            Assert.Equal("", Calculate(form))
            Assert.EndsWith(" 12 30 P", ModelInput()(2))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub ReportsOfOneClientOnOneDayAreNumbered()
        Dim form = FirstStart()
        EnterGoodInput(form)
        Assert.Equal("", Calculate(form))
        ' Two clicks for the same client on the same day give reports numbered 1 and 2.
        Assert.Equal("", Calculate(form))
        Dim stem As String = LocalData & "Clients/Doe_Jane_" & Now.ToString("yyMMdd") & "_"
        Assert.True(IO.File.Exists(stem & "1.TXT"))
        Assert.True(IO.File.Exists(stem & "2.TXT"))
        IO.File.Delete(stem & "1.TXT")
        ' After report 1 is deleted the next click writes report 3, so a freed number is not used
        ' again.
        Assert.Equal("", Calculate(form))
        Assert.True(IO.File.Exists(stem & "3.TXT"))
        form.Close()
    End Sub
End Class
