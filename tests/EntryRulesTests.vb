''' <summary>
''' Checks how the main tab's choices constrain one another: the instrument sets units, distances,
''' placement and whether the energy-window tab is open; the nuclide and intake mode set the lung
''' types and body sites; age decides between sex and weight; and a thyroid's first distance follows
''' the client's size. Each test starts from FirstStart, sets controls directly so their change
''' handlers run, and reads back the visible, enabled, checked or text state. Shown turns a row of
''' radio buttons into the texts of the visible ones, in the order passed, so an assertion compares
''' just what the user sees.
''' </summary>
Public Class EntryRulesTests
    Private Shared Function Shown(ByVal ParamArray buttons() As RadioButton) As String()
        ' Visible reads false for a button whose container is hidden, so buttons in a hidden group
        ' drop out too.
        Return buttons.Where(Function(b) b.Visible).Select(Function(b) b.Text).ToArray()
    End Function

    <Fact>
    Public Sub InstrumentSetsReadingUnitsDistancesAndPlacement()
        Dim form = FirstStart()
        With form
            ' Ludlum 44-2, the default, offers four count units and two distances measured to the
            ' detector's front.
            Assert.Equal({"cpm", "kcpm", "total counts", "total kcounts"}, .cboCountUnits.Items.Cast(Of String)())
            Assert.Equal({"0 ft", "1 ft (30.5 cm)"}, Shown(.rbDistance1, .rbDistance2, .rbDistance3, .rbDistance4))
            Assert.Equal("Distance to front of detector", .lblDistanceToDetector.Text)

            .cmboInstrument.Text = "Exposure Rate"
            Assert.Equal({"μR/hr"}, .cboBGroundUnits.Items.Cast(Of String)())
            Assert.Equal({"2 inches (5.1 cm)", "1 ft (30.5 cm)", "2 ft (61 cm)", "3 ft (91.4 cm)"}, Shown(.rbDistance1, .rbDistance2, .rbDistance3, .rbDistance4))
            Assert.Equal("Distance to center of detector", .lblDistanceToDetector.Text)
            ' Exposure Rate has a single background unit, four distances to the detector's center,
            ' and no energy-window tab.
            Assert.False(.TabPageEW.Enabled)

            .cmboInstrument.Text = "TPM-903B"
            Assert.Equal({"cps"}, .cboCountUnits.Items.Cast(Of String)())
            Assert.True(.gbTP_AdditionalInfo.Visible)
            ' TPM-903B locks location, position and distance, forces anterior, and opens its
            ' additional-info group and the energy-window tab.
            Assert.False(.gbLocation.Enabled)
            Assert.False(.gbPosition.Enabled)
            Assert.True(.rbAnterior.Checked)
            Assert.False(.gbDistance.Enabled)
            Assert.True(.TabPageEW.Enabled)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub LungTypesFollowTheNuclideForInhalationOnly()
        Dim form = FirstStart()
        With form
            .rbInhalation.Checked = True
            .rbCo60.Checked = True
            ' Substring keeps only the lung-type letter, since the button texts go on after it, as
            ' "F - All compounds" shows. Co-60 offers M and S.
            Assert.Equal({"M", "S"}, Shown(.rbLung1, .rbLung2, .rbLung3).Select(Function(t) t.Substring(0, 1)))
            ' M is chosen before the switch to Ir-192 to show that a choice still offered stays
            ' checked.
            .rbLung2.Checked = True
            .rbIr192.Checked = True
            Assert.Equal({"F", "M", "S"}, Shown(.rbLung1, .rbLung2, .rbLung3).Select(Function(t) t.Substring(0, 1)))
            Assert.True(.rbLung2.Checked)
            ' S was chosen, but I-131 offers only F, so the choice falls back to the first button.
            .rbLung3.Checked = True
            .rbI131.Checked = True
            Assert.Equal({"F - All compounds"}, Shown(.rbLung1, .rbLung2, .rbLung3))
            Assert.True(.rbLung1.Checked)
            .rbCs137.Checked = True
            Assert.Equal({"F - All compounds"}, Shown(.rbLung1, .rbLung2, .rbLung3))

            .rbIngestion.Checked = True
            ' Lung types apply to inhalation only, so ingestion hides the whole group.
            Assert.False(.gbLung.Visible)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub BodySiteFollowsNuclideAndIntakeMode()
        Dim form = FirstStart()
        With form
            .rbCs137.Checked = True
            .rbInhalation.Checked = True
            Assert.False(.rbThyroid.Enabled)
            Assert.True(.rbChest.Enabled)
            ' For Cs-137 by inhalation the chest is open, and the thyroid and abdomen are not.
            Assert.False(.rbAbdomen.Enabled)

            .rbIngestion.Checked = True
            ' Ingestion moves the site to the abdomen, locks the chest and relabels the date as
            ' the ingestion date.
            Assert.True(.rbAbdomen.Checked)
            Assert.False(.rbChest.Enabled)
            Assert.Equal("Date client ingested radioactive material", .lblPathway.Text)

            .rbI131.Checked = True
            Assert.True(.rbThyroid.Enabled)
            .rbThyroid.Checked = True
            ' The thyroid forces the anterior position and locks the position group.
            Assert.True(.rbAnterior.Checked)
            Assert.False(.gbPosition.Enabled)

            .rbCs137.Checked = True
            ' Switching back to Cs-137 both unchecks and locks the thyroid.
            Assert.False(.rbThyroid.Checked)
            Assert.False(.rbThyroid.Enabled)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub AgeDecidesBetweenSexAndWeight()
        Dim form = FirstStart()
        With form
            .cboAge.Text = "20"
            Assert.True(.gbSex.Enabled)
            Assert.False(.gbWeight.Enabled)
            .rbSexMale.Checked = True

            ' At 15 neither sex nor weight applies, and the male choice made at 20 is cleared.
            .cboAge.Text = "15"
            Assert.False(.gbSex.Enabled)
            Assert.False(.gbWeight.Enabled)
            Assert.False(.rbSexMale.Checked)

            .cboAge.Text = "9"
            Assert.True(.gbWeight.Enabled)

            .rbAgeUnitsMonths.Checked = True
            ' Months gives 12 age choices and keeps the typed 9, which still calls for a weight.
            Assert.Equal(12, .cboAge.Items.Count)
            Assert.Equal("9", .cboAge.Text)
            Assert.False(.gbSex.Enabled)
            Assert.True(.gbWeight.Enabled)

            .txtWeight.Text = "7x"
            ' Non-digits are dropped as typed, so "7x" becomes "7".
            Assert.Equal("7", .txtWeight.Text)
        End With
        form.Close()
    End Sub

    ''' <summary>
    ''' Against the detector, a thyroid's first distance is the phantom table's minimum for the first
    ''' phantom heavier (else older) than the client.
    ''' </summary>
    <Fact>
    Public Sub ThyroidDistanceComesFromTheFirstLargerPhantom()
        Dim form = FirstStart()
        With form
            .rbI131.Checked = True
            .rbInhalation.Checked = True
            .rbThyroid.Checked = True
            .cboAge.Text = "12"
            ' A 12-year-old with no weight entered gets 1.6 inches (4 cm).
            Assert.Equal("1.6 inches (4 cm)", .rbDistance1.Text)

            .txtWeight.Text = "40"
            .rbWeightKgs.Checked = True
            ' A weight of 40 kg leaves the same phantom distance.
            Assert.Equal("1.6 inches (4 cm)", .rbDistance1.Text)

            .rbAgeUnitsMonths.Checked = True
            .cboAge.Text = "6"
            .txtWeight.Text = "4"
            ' Kilograms was already checked, so lbs is checked first to make the switch to kg fire
            ' again for the new 4. At 6 months the distance falls to 1 inch (2.5 cm).
            .rbWeightLbs.Checked = True
            .rbWeightKgs.Checked = True
            Assert.Equal("1 inches (2.5 cm)", .rbDistance1.Text)
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub OtherDistanceTakesItsOwnUnits()
        Dim form = FirstStart()
        With form
            Assert.False(.txtDistanceOther.Enabled)
            .rbDistanceOther.Checked = True
            Assert.True(.txtDistanceOther.Enabled)
            Assert.Equal("inches", .cbDistanceOther_Units.Text)

            .rbDistance2.Checked = True
            Assert.False(.txtDistanceOther.Enabled)
            ' Leaving Other locks its box and empties the units it had set to inches.
            Assert.Equal("", .cbDistanceOther_Units.Text)
        End With
        form.Close()
    End Sub
End Class
