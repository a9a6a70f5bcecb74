Imports System.ComponentModel
Imports System.IO

Public Class EnergyWindowTests
    Private Shared Sub Leave(ByVal box As TextBox)
        Raise(box, "OnValidating", New CancelEventArgs())
    End Sub

    Private Shared Function OpenTab(ByVal form As Global.ICAT.ICAT) As Global.ICAT.ICAT
        form.TabControl1.SelectedTab = form.TabPageEW
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub EditedCustomWindowIsSavedAndReadBack()
        Dim form = OpenTab(FirstStart())
        With form
            ' The shipped Ludlum 44-2 row for the fourth nuclide, Cs-137, has equal primary and
            ' custom windows, 5.9 to 7.3.
            Assert.Equal({"5.9", "7.3", "5.9", "7.3"}, {.txtEW_Min_Nuc_4.Text, .txtEW_Max_Nuc_4.Text, .txtEW_Min_C_Nuc_4.Text, .txtEW_Max_C_Nuc_4.Text})
            Assert.False(.txtEW_Min_C_Nuc_4.Enabled)
            ' Edit unlocks the custom column and leaves the primary column read-only.
            .cmdEW_Edit.PerformClick()
            Assert.True(.txtEW_Min_C_Nuc_4.Enabled)
            Assert.False(.txtEW_Min_Nuc_4.Enabled)
            .txtEW_Min_C_Nuc_4.Text = "6.1"
            .txtEW_Max_C_Nuc_4.Text = "7"
            ' MessageFrom gives back "" when no message box opened, so an empty result means the
            ' save passed its checks without complaint.
            Assert.Equal("", MessageFrom(Sub() .cmdEW_Save.PerformClick()))
            Assert.False(.txtEW_Min_C_Nuc_4.Enabled)
        End With
        form.Close()

        ' After the name, the saved row holds 0 and 20, the primary pair, the custom pair, then
        ' two zeros. Only the custom pair takes the edit, 6.1 and 7, and 20 is the bound the range
        ' check reports further down.
        Assert.Contains("""Cs-137"", 0, 20, 5.9, 7.3, 6.1, 7, 0, 0", File.ReadAllText(LocalData & "EWs/Ludlum 44-2.DAT"))
        ' Start, unlike FirstStart, keeps LocalData, so the edited values must come back from the
        ' saved file.
        form = OpenTab(Start())
        Assert.Equal({"6.1", "7"}, {form.txtEW_Min_C_Nuc_4.Text, form.txtEW_Max_C_Nuc_4.Text})
        form.Close()
    End Sub

    <Fact>
    Public Sub EntryOutsideTheRangeIsMarkedAndEscapeRestoresIt()
        Dim form = OpenTab(FirstStart())
        With form
            .cmdEW_Edit.PerformClick()
            Dim box As TextBox = .txtEW_Max_C_Nuc_4
            ' Entering before typing gives the box a starting value, 7.3, which Escape later
            ' brings back.
            Raise(box, "OnEnter", EventArgs.Empty)
            box.Text = "25"
            Leave(box)
            ' 25 is above the bound of 20, so validation marks the box instead of rejecting the
            ' keystrokes.
            Assert.Equal("More than the maximum allowable: 20.", .ErrorProvider1.GetError(box))
            box.Text = "x"
            Leave(box)
            ' Text that does not parse gets its own message, which replaces the range message on
            ' the same box.
            Assert.Equal("Not a valid number.", .ErrorProvider1.GetError(box))

            ' Escape restores the value held from entry, and the next validation finds it valid
            ' and clears the mark.
            Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.Equal("7.3", box.Text)
            Leave(box)
            Assert.Equal("", .ErrorProvider1.GetError(box))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub LowerAboveUpperIsNotSaved()
        Dim form = OpenTab(FirstStart())
        ' The file is read before editing so the refused save can be compared against it
        ' afterwards.
        Dim shipped As String = File.ReadAllText(LocalData & "EWs/Ludlum 44-2.DAT")
        With form
            .cmdEW_Edit.PerformClick()
            .txtEW_Min_C_Nuc_4.Text = "7.3"
            .txtEW_Max_C_Nuc_4.Text = "5.9"
            ' A minimum of 7.3 above a maximum of 5.9 is refused with a message that names the
            ' nuclide.
            Assert.Equal("An energy window minimum is greater than its specified maximum for nuclide: Cs-137.", MessageFrom(Sub() .cmdEW_Save.PerformClick()))
        End With
        Assert.Equal(shipped, File.ReadAllText(LocalData & "EWs/Ludlum 44-2.DAT"))
        form.Close()
    End Sub

    <Fact>
    Public Sub RestoreOriginalBringsBackTheShippedWindows()
        Dim form = OpenTab(FirstStart())
        With form
            .cmdEW_Edit.PerformClick()
            .txtEW_Min_C_Nuc_3.Text = "3.5"
            .cmdEW_Save.PerformClick()
            ' Default reloads the shipped windows over the saved edit, so 3.5 turns back into 3.
            .cmdEW_Default.PerformClick()
            Assert.Equal("3", .txtEW_Min_C_Nuc_3.Text)
        End With
        form.Close()
        ' The local file holds the shipped I-131 row again, with primary and custom windows both 3
        ' to 4.3.
        Assert.Contains("""I-131"", 0, 20, 3, 4.3, 3, 4.3, 0, 0", File.ReadAllText(LocalData & "EWs/Ludlum 44-2.DAT"))
    End Sub

    ''' <summary>
    ''' A damaged local file: a short row keeps its nuclide's place, and a missing file is reported and
    ''' can be restored from the shipped one.
    ''' </summary>
    <Fact>
    Public Sub DamagedWindowsFileIsReportedAndCanBeRestored()
        ' Closing right away leaves fresh copies of the shipped files, which the test damages
        ' before the next Start reads them.
        FirstStart().Close()
        Dim ludlum As String = LocalData & "EWs/Ludlum 44-2.DAT"
        ' Cutting the Sr-90 row down to its name and two values checks that the rows after it are
        ' not shifted into its place.
        File.WriteAllText(ludlum, File.ReadAllText(ludlum).Replace("""Sr-90"", 0, 20, 0.5, 5, 0.5, 5, 0, 0", """Sr-90"", 0, 20"))
        Dim form = OpenTab(Start())
        With form
            ' The third and fourth nuclide boxes still show I-131's 3 and Cs-137's 5.9 despite the
            ' short row.
            Assert.Equal({"3", "5.9"}, {.txtEW_Min_Nuc_3.Text, .txtEW_Min_Nuc_4.Text})

            File.Delete(LocalData & "EWs/Captus 3000.DAT")
            ' Choosing the instrument whose file was deleted makes the form report that file by
            ' name.
            Assert.Contains("Captus 3000.DAT", MessageFrom(Sub() .cmboInstrument.Text = "Captus 3000"))
            ' Default copies the shipped Captus file back, and its fourth-nuclide minimum is 600.
            .cmdEW_Default.PerformClick()
            Assert.Equal("600", .txtEW_Min_Nuc_4.Text)
            Assert.True(File.Exists(LocalData & "EWs/Captus 3000.DAT"))
        End With
        form.Close()
    End Sub

    <Fact>
    Public Sub OnlyExposureRateAllowsAlternateEdits()
        Dim devs As New Global.ICAT.Devices()
        ' These checks use Devices alone, without the form: TPM refuses edits to the alternate set
        ' and the exposure-rate device allows them.
        devs.setCurrent(Global.ICAT.Devices.DEVICE_TPM)
        Assert.False(devs.canEditAlternateSet())
        devs.setCurrent(Global.ICAT.Devices.DEVICE_EXP)
        Assert.True(devs.canEditAlternateSet())
    End Sub

    ''' <summary>
    ''' Typed windows are kept when the tab is left, and the chosen set is the one the model gets.
    ''' </summary>
    <Fact>
    Public Sub ChosenSetIsTheWindowSentToTheModel()
        Dim form = FirstStart()
        EnterGoodInput(form)
        With OpenTab(form)
            .cmdEW_Edit.PerformClick()
            .txtEW_Min_C_Nuc_4.Text = "6.2"
            ' The tab is left before the set is chosen, which checks that the typed 6.2 survives
            ' the tab change.
            .TabControl1.SelectedTab = .TabPageMain
            Application.DoEvents()
            .rbEW_C.Checked = True
            Assert.Equal("", Calculate(form))
            ' The fifth line of the model input carries the chosen window: the custom set sends
            ' the edited 6.2 with the unchanged 7.3.
            Assert.Equal("'WINDOW' 6.2 7.3", ModelInput()(4))
            ' The flags ending the first line are checked too, and the TPM run below expects a
            ' different run of them.
            Assert.EndsWith(" T T F F F T F F", ModelInput()(0))

            .cmboInstrument.Text = "TPM-903B"
            .txtBGroundAnt.Text = "1"
            .txtCountAnt.Text = "10"
            ' Choosing extra wide for TPM-903B is followed by enabling and choosing the A set.
            .rbTP_ExtraWide.Checked = True
            Assert.True(.rbEW_A.Enabled)
            .rbEW_A.Checked = True
            Assert.Equal("", Calculate(form))
            ' The A set sends 60 to 800 instead of the custom window.
            Assert.Equal("'WINDOW' 60 800", ModelInput()(4))
            Assert.EndsWith(" T T F F F F T T", ModelInput()(0))
        End With
        form.Close()
    End Sub
End Class
