' Input handling for the ICAT form: it checks numeric text, reads the patient, exposure, count and
' energy-window controls into plain values, and responds to control events. Most event handlers
' end by calling setOptionsOnScreen, so any change to age, sex, weight, geometry, units, nuclide
' or energy-window set refreshes the dependent controls. Energy-window edits go through the shared
' ews object: text boxes are checked one at a time on Validating, copied into ews by
' useChangedEWs, and only written out by ews.saveEnergyWindows. Choosing an instrument resets ews
' for that device and then re-applies the current nuclide, so init has to come before useNuc.
Option Explicit On


Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports Microsoft.Win32

Partial Public Class ICAT
    Inherits System.Windows.Forms.Form

#Region "Data validation"
    ''' <summary>
    ''' An empty string counts as valid, so a cleared box passes. Any text CDbl cannot convert is
    ''' caught and returns False, as does a negative value. For example "12.5" gives True, while
    ''' "-3" and "1x" give False.
    ''' </summary>
    Private Function isNumValid(ByVal t As String) As Boolean ' only positive numbers OK (no characters allowed)

        If t = "" Then
            isNumValid = True
        Else
            isNumValid = False
            Try
                Dim x As Double = CDbl(t)
                If x >= 0 Then
                    isNumValid = True
                End If
            Catch
            End Try
        End If

    End Function
    ''' <summary>
    ''' The Boolean result says whether the text was acceptable. When it was not, the box is also
    ''' changed by dropping its last character.
    ''' </summary>
    Private Function isPositiveNumValid(ByVal t As TextBox) As Boolean ' only positive numbers OK (no characters allowed)

        If Not isNumValid(t.Text) Then
            isPositiveNumValid = False
        ElseIf CDbl("0" & t.Text) < 0 Then
            isPositiveNumValid = False
        Else
            isPositiveNumValid = True
        End If

        ' Removing only the last character undoes the keystroke that was just typed. Setting Text
        ' raises TextChanged again, so when this runs from txtWeight_TextChanged it repeats until
        ' the text passes. For example "12a" becomes "12" with the caret at 2.
        If Not isPositiveNumValid Then
            'Truncate end character
            Dim iKeep As Long = Len(t.Text) - 1
            ' A single bad character, or an empty box, leaves the box empty rather than calling
            ' Left with zero.
            If iKeep <= 0 Then
                t.Text = ""
            Else
                t.Text = Strings.Left(t.Text, CInt(iKeep))
                t.SelectionStart = CInt(iKeep)
            End If
        End If

    End Function
#End Region

#Region "Value retrieve"
    ''' <summary>
    ''' isMale and isFemale can both be False, because the age handlers clear both sex buttons
    ''' whenever the sex group is disabled.
    ''' </summary>
    Private Function isMale() As Boolean
        isMale = rbSexMale.Checked
    End Function


    Private Function isFemale() As Boolean
        isFemale = rbSexFemale.Checked
    End Function


    Private Function isEWSetPrimary() As Boolean
        isEWSetPrimary = rbEW_P.Checked
    End Function

    Private Function isEWSetCustom() As Boolean
        isEWSetCustom = rbEW_C.Checked
    End Function

    ''' <summary>
    ''' Default text for the date pickers: January 1 of the current year. getElapsed* later parse it
    ''' back with CDate, so it has to stay in a parseable format.
    ''' </summary>
    Private Function dateInitialValue() As String
        dateInitialValue = "January 1, " & Now.Year
    End Function

    ''' <summary>
    ''' Midnight, written in the form that the time text is later joined to the date for CDate.
    ''' </summary>
    Private Function timeInitialValue() As String
        timeInitialValue = "12:00 AM"
    End Function


    ''' <summary>
    ''' Counts whole minutes from the exposure date and time to the current clock and divides by
    ''' 1440 minutes per day. For example 2160 minutes gives 1.5 days. If the date or time text
    ''' cannot be parsed, the result is 0 instead of an error.
    ''' </summary>
    Private Function getElapsedDaysFromExposure() As Double
        Dim iStart As DateTime
        Try
            iStart = CDate(dtExposureDate.Text & " " & dtExposureTime.Text)
            Dim iEnd As DateTime = DateTime.Now
            getElapsedDaysFromExposure = DateDiff(DateInterval.Minute, iStart, iEnd) / 1440
        Catch
            getElapsedDaysFromExposure = 0
        End Try
    End Function

    ''' <summary>
    ''' Like getElapsedDaysFromExposure, but the end point is the scan date and time. A scan earlier
    ''' than the exposure gives a negative value, and unparseable text gives 0.
    ''' </summary>
    Private Function getElapsedDays() As Double '#number of days between exposure and scan
        Dim iStart As DateTime
        Dim iEnd As DateTime
        Try
            iStart = CDate(dtExposureDate.Text & " " & dtExposureTime.Text)
            iEnd = CDate(dtScanDate.Text & " " & dtScanTime.Text)
            getElapsedDays = DateDiff(DateInterval.Minute, iStart, iEnd) / 1440
        Catch
            getElapsedDays = 0
        End Try
    End Function


    ''' <summary>
    ''' Converts the measured reading to counts per minute according to the unit chosen in the
    ''' combo. There is no exception handling, so non-numeric count or duration text throws to the
    ''' caller. A unit not listed here leaves the result at 0.
    ''' </summary>
    Private Function getMeasured_cpm() As Double
        Dim t As Double = 0
        Select Case cboCountUnits.Text
            Case "cps" : t = CDbl(txtCountAnt.Text) * 60
            Case "cpm" : t = CDbl(txtCountAnt.Text)
            Case "kcpm" : t = CDbl(txtCountAnt.Text) * 1000
            ' Total counts are divided by the duration text. For example 1200 counts over 4 gives
            ' 300. A zero or negative duration skips the division and returns 0 instead of
            ' dividing by zero.
            Case "total counts" : If CDbl(txtCountDurationAnt.Text) > 0 Then t = CDbl(txtCountAnt.Text) / CDbl(txtCountDurationAnt.Text)
            Case "total kcounts" : If CDbl(txtCountDurationAnt.Text) > 0 Then t = CDbl(txtCountAnt.Text) * 1000 / CDbl(txtCountDurationAnt.Text)
            ' A μR/hr reading is passed through with no scaling, so the caller receives a rate in
            ' that unit, not in cpm.
            Case "μR/hr" : t = CDbl(txtCountAnt.Text)
        End Select
        getMeasured_cpm = t
    End Function
    ''' <summary>
    ''' Background reading, converted with the same unit rules as getMeasured_cpm but from the
    ''' background text and duration boxes.
    ''' </summary>
    Private Function getBGround_cpm() As Double
        Dim t As Double = 0
        Select Case cboBGroundUnits.Text
            Case "cps" : t = CDbl(txtBGroundAnt.Text) * 60
            Case "cpm" : t = CDbl(txtBGroundAnt.Text)
            Case "kcpm" : t = CDbl(txtBGroundAnt.Text) * 1000
            Case "total counts" : If CDbl(txtBGroundDurationAnt.Text) > 0 Then t = CDbl(txtBGroundAnt.Text) / CDbl(txtBGroundDurationAnt.Text)
            Case "total kcounts" : If CDbl(txtBGroundDurationAnt.Text) > 0 Then t = CDbl(txtBGroundAnt.Text) * 1000 / CDbl(txtBGroundDurationAnt.Text)
            Case "μR/hr"
                t = CDbl(txtBGroundAnt.Text)
        End Select
        getBGround_cpm = t
    End Function
    ''' <summary>
    ''' Same parse as getElapsedDays but kept in minutes. Any parse failure returns 0.
    ''' </summary>
    Private Function getElapsedMins() As Double
        Dim iStart As DateTime
        Dim iEnd As DateTime
        Dim iRtn As Double
        Try
            iStart = CDate(dtExposureDate.Text & " " & dtExposureTime.Text)
            iEnd = CDate(dtScanDate.Text & " " & dtScanTime.Text)
            iRtn = DateDiff(DateInterval.Minute, iStart, iEnd)
        Catch
            iRtn = 0
        End Try
        getElapsedMins = iRtn
    End Function
    ''' <summary>
    ''' Returns the one-letter class code that setLung writes at the start of each lung button's
    ''' label, such as "M" from "M - Unspecified compounds". For ingestion, or when no lung button
    ''' is checked, it returns a single space.
    ''' </summary>
    Private Function getLungType() As String
        Dim t As String = " "
        If rbInhalation.Checked Then
            If rbLung1.Checked Then
                t = Strings.Left(rbLung1.Text, 1)
            ElseIf rbLung2.Checked Then
                t = Strings.Left(rbLung2.Text, 1)
            ElseIf rbLung3.Checked Then
                t = Strings.Left(rbLung3.Text, 1)
            End If
        End If
        getLungType = t
    End Function
#End Region

    ''' <summary>
    ''' Weight is applied when the box loses focus, not on each keystroke. TextChanged only filters
    ''' characters.
    ''' </summary>
    Private Sub txtWeight_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeight.Leave
        setOptionsOnScreen()
    End Sub


#Region "Energy Window for instrument"
    ''' <summary>
    ''' enableC controls the custom-set boxes. The alternate-set boxes need enableC and also device
    ''' permission. The C and A radio buttons and their labels follow only whether ews uses that
    ''' set, whatever enableC is. Edit calls this with the default True, and Save calls it with
    ''' False to lock the boxes again.
    ''' </summary>
    Private Sub enableEWs(Optional ByVal enableC As Boolean = True) 'Manage alternate set of EWs
        Dim enableA As Boolean = enableC And devs.canEditAlternateSet

        rbEW_C.Enabled = ews.usesCustom
        lblEW_TopLabel_Min_C.Enabled = rbEW_C.Enabled : lblEW_BotLabel_Min_C.Enabled = rbEW_C.Enabled : lblEW_Units_Min_C.Enabled = rbEW_C.Enabled
        lblEW_TopLabel_Max_C.Enabled = rbEW_C.Enabled : lblEW_BotLabel_Max_C.Enabled = rbEW_C.Enabled : lblEW_Units_Max_C.Enabled = rbEW_C.Enabled

        rbEW_A.Enabled = ews.usesAlternate
        lblEW_TopLabel_Min_A.Enabled = rbEW_A.Enabled : lblEW_BotLabel_Min_A.Enabled = rbEW_A.Enabled : lblEW_Units_Min_A.Enabled = rbEW_A.Enabled
        lblEW_TopLabel_Max_A.Enabled = rbEW_A.Enabled : lblEW_BotLabel_Max_A.Enabled = rbEW_A.Enabled : lblEW_Units_Max_A.Enabled = rbEW_A.Enabled

        enableEW(enableC, txtEW_Min_C_Nuc_1, txtEW_Max_C_Nuc_1) : enableEW(enableA, txtEW_Min_A_Nuc_1, txtEW_Max_A_Nuc_1)
        enableEW(enableC, txtEW_Min_C_Nuc_2, txtEW_Max_C_Nuc_2) : enableEW(enableA, txtEW_Min_A_Nuc_2, txtEW_Max_A_Nuc_2)
        enableEW(enableC, txtEW_Min_C_Nuc_3, txtEW_Max_C_Nuc_3) : enableEW(enableA, txtEW_Min_A_Nuc_3, txtEW_Max_A_Nuc_3)
        enableEW(enableC, txtEW_Min_C_Nuc_4, txtEW_Max_C_Nuc_4) : enableEW(enableA, txtEW_Min_A_Nuc_4, txtEW_Max_A_Nuc_4)
        enableEW(enableC, txtEW_Min_C_Nuc_5, txtEW_Max_C_Nuc_5) : enableEW(enableA, txtEW_Min_A_Nuc_5, txtEW_Max_A_Nuc_5)
    End Sub
    ''' <summary>
    ''' Rows whose min box is hidden are left as they are, so unused nuclide rows cannot be enabled.
    ''' Only the min box's visibility is checked, and the max box follows it.
    ''' </summary>
    Private Sub enableEW(ByVal enable As Boolean, ByVal txtBoxMin As TextBox, ByVal txtBoxMax As TextBox) 'common function for the two above
        If txtBoxMin.Visible Then
            txtBoxMin.Enabled = enable
            txtBoxMax.Enabled = enable
        End If
    End Sub
#End Region


#Region "Click events: radio buttons"

    ''' <summary>
    ''' CheckedChanged fires both when a button is checked and when it is cleared, so one switch of
    ''' units redraws the results twice.
    ''' </summary>
    Private Sub rbResultsUnits_rem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbResultsUnits_rem.CheckedChanged
        displayResults()
    End Sub

    Private Sub rbResultsUnits_SI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbResultsUnits_SI.CheckedChanged
        displayResults()
    End Sub


    Private Sub cmdEW_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEW_Edit.Click
        enableEWs()
    End Sub

    ''' <summary>
    ''' The order matters: the on-screen values are copied into ews before saving, otherwise the
    ''' save would write the previous values.
    ''' </summary>
    Private Sub cmdEW_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEW_Save.Click
        useChangedEWs()
        ews.saveEnergyWindows()
        enableEWs(False)
    End Sub


    ''' <summary>
    ''' Saves whatever ews holds after EW_Show(True). It does not call useChangedEWs first, so edits
    ''' typed into the boxes are not pushed before this save.
    ''' </summary>
    Private Sub cmdEW_Default_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEW_Default.Click
        EW_Show(True)
        ews.saveEnergyWindows()
    End Sub

    ''' <summary>
    ''' Copies all five nuclide rows, for each of the primary, custom and alternate sets, into ews
    ''' (15 setV calls). Each row is keyed by the nuclide name shown in its row. This only updates
    ''' memory; saveEnergyWindows persists it.
    ''' </summary>
    Private Sub useChangedEWs()
        ews.setV(txtEW_Nuc_1.Text, EnergyWindow.PRIMARY, txtEW_Min_Nuc_1.Text, txtEW_Max_Nuc_1.Text)
        ews.setV(txtEW_Nuc_1.Text, EnergyWindow.CUSTOM, txtEW_Min_C_Nuc_1.Text, txtEW_Max_C_Nuc_1.Text)
        ews.setV(txtEW_Nuc_1.Text, EnergyWindow.ALTERNATE, txtEW_Min_A_Nuc_1.Text, txtEW_Max_A_Nuc_1.Text)

        ews.setV(txtEW_Nuc_2.Text, EnergyWindow.PRIMARY, txtEW_Min_Nuc_2.Text, txtEW_Max_Nuc_2.Text)
        ews.setV(txtEW_Nuc_2.Text, EnergyWindow.CUSTOM, txtEW_Min_C_Nuc_2.Text, txtEW_Max_C_Nuc_2.Text)
        ews.setV(txtEW_Nuc_2.Text, EnergyWindow.ALTERNATE, txtEW_Min_A_Nuc_2.Text, txtEW_Max_A_Nuc_2.Text)

        ews.setV(txtEW_Nuc_3.Text, EnergyWindow.PRIMARY, txtEW_Min_Nuc_3.Text, txtEW_Max_Nuc_3.Text)
        ews.setV(txtEW_Nuc_3.Text, EnergyWindow.CUSTOM, txtEW_Min_C_Nuc_3.Text, txtEW_Max_C_Nuc_3.Text)
        ews.setV(txtEW_Nuc_3.Text, EnergyWindow.ALTERNATE, txtEW_Min_A_Nuc_3.Text, txtEW_Max_A_Nuc_3.Text)

        ews.setV(txtEW_Nuc_4.Text, EnergyWindow.PRIMARY, txtEW_Min_Nuc_4.Text, txtEW_Max_Nuc_4.Text)
        ews.setV(txtEW_Nuc_4.Text, EnergyWindow.CUSTOM, txtEW_Min_C_Nuc_4.Text, txtEW_Max_C_Nuc_4.Text)
        ews.setV(txtEW_Nuc_4.Text, EnergyWindow.ALTERNATE, txtEW_Min_A_Nuc_4.Text, txtEW_Max_A_Nuc_4.Text)

        ews.setV(txtEW_Nuc_5.Text, EnergyWindow.PRIMARY, txtEW_Min_Nuc_5.Text, txtEW_Max_Nuc_5.Text)
        ews.setV(txtEW_Nuc_5.Text, EnergyWindow.CUSTOM, txtEW_Min_C_Nuc_5.Text, txtEW_Max_C_Nuc_5.Text)
        ews.setV(txtEW_Nuc_5.Text, EnergyWindow.ALTERNATE, txtEW_Min_A_Nuc_5.Text, txtEW_Max_A_Nuc_5.Text)

    End Sub

    ''' <summary>
    ''' One handler serves all 30 energy-window boxes and works out which value it is checking from
    ''' the control name.
    ''' </summary>
    Private Sub txtEW_Min_Nuc_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEW_Min_Nuc_1.Validating, txtEW_Max_Nuc_1.Validating, txtEW_Min_Nuc_2.Validating, txtEW_Max_Nuc_2.Validating, txtEW_Min_Nuc_3.Validating, txtEW_Max_Nuc_3.Validating, txtEW_Min_Nuc_4.Validating, txtEW_Max_Nuc_4.Validating, txtEW_Min_Nuc_5.Validating, txtEW_Max_Nuc_5.Validating, txtEW_Min_C_Nuc_1.Validating, txtEW_Max_C_Nuc_1.Validating, txtEW_Min_C_Nuc_2.Validating, txtEW_Max_C_Nuc_2.Validating, txtEW_Min_C_Nuc_3.Validating, txtEW_Max_C_Nuc_3.Validating, txtEW_Min_C_Nuc_4.Validating, txtEW_Max_C_Nuc_4.Validating, txtEW_Min_C_Nuc_5.Validating, txtEW_Max_C_Nuc_5.Validating, txtEW_Min_A_Nuc_1.Validating, txtEW_Max_A_Nuc_1.Validating, txtEW_Min_A_Nuc_2.Validating, txtEW_Max_A_Nuc_2.Validating, txtEW_Min_A_Nuc_3.Validating, txtEW_Max_A_Nuc_3.Validating, txtEW_Min_A_Nuc_4.Validating, txtEW_Max_A_Nuc_4.Validating, txtEW_Min_A_Nuc_5.Validating, txtEW_Max_A_Nuc_5.Validating
        Dim t As TextBox = sender
        Dim nuc As String
        Dim EW As Long
        Dim message As String

        ' The name suffix picks the nuclide slot. For example txtEW_Max_C_Nuc_3 ends in "_3" and
        ' maps to ews.nucName(2).
        Select Case True ' use predicates
            Case t.Name Like "*_1" : nuc = ews.nucName(0)
            Case t.Name Like "*_2" : nuc = ews.nucName(1)
            Case t.Name Like "*_3" : nuc = ews.nucName(2)
            Case t.Name Like "*_4" : nuc = ews.nucName(3)
            Case t.Name Like "*_5" : nuc = ews.nucName(4)
            Case Else : nuc = ""
        End Select
        ' The "_A_" or "_C_" infix picks the set, and names without either are primary.
        ' txtEW_Max_C_Nuc_3 therefore becomes CUSTOM. Like is case-sensitive here, so "_Max_" does
        ' not match "_A_".
        Select Case True ' use predicates
            Case t.Name Like "*_A_*" : EW = EnergyWindow.ALTERNATE
            Case t.Name Like "*_C_*" : EW = EnergyWindow.CUSTOM
            Case Else : EW = EnergyWindow.PRIMARY
        End Select

        message = ews.validateV(nuc, EW, t.Text)
        ' A non-empty message means the value was rejected. Cancelling keeps focus in the box, and
        ' the text is selected so the next keystroke replaces it.
        If Len(message) > 0 Then
            e.Cancel = True
            t.Select(0, t.Text.Length)
            ErrorProvider1.SetError(t, message)
        Else
            ErrorProvider1.SetError(t, "")
            ' After a value is accepted, the saved original is cleared so that the next Enter
            ' captures a fresh value for Escape to restore.
            EWOrig_Edit = ""
        End If
    End Sub

    Private Sub txtEW_Min_Nuc_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEW_Min_Nuc_1.KeyDown, txtEW_Max_Nuc_1.KeyDown, txtEW_Min_Nuc_2.KeyDown, txtEW_Max_Nuc_2.KeyDown, txtEW_Min_Nuc_3.KeyDown, txtEW_Max_Nuc_3.KeyDown, txtEW_Min_Nuc_4.KeyDown, txtEW_Max_Nuc_4.KeyDown, txtEW_Min_Nuc_5.KeyDown, txtEW_Max_Nuc_5.KeyDown, txtEW_Min_C_Nuc_1.KeyDown, txtEW_Max_C_Nuc_1.KeyDown, txtEW_Min_C_Nuc_2.KeyDown, txtEW_Max_C_Nuc_2.KeyDown, txtEW_Min_C_Nuc_3.KeyDown, txtEW_Max_C_Nuc_3.KeyDown, txtEW_Min_C_Nuc_4.KeyDown, txtEW_Max_C_Nuc_4.KeyDown, txtEW_Min_C_Nuc_5.KeyDown, txtEW_Max_C_Nuc_5.KeyDown, txtEW_Min_A_Nuc_1.KeyDown, txtEW_Max_A_Nuc_1.KeyDown, txtEW_Min_A_Nuc_2.KeyDown, txtEW_Max_A_Nuc_2.KeyDown, txtEW_Min_A_Nuc_3.KeyDown, txtEW_Max_A_Nuc_3.KeyDown, txtEW_Min_A_Nuc_4.KeyDown, txtEW_Max_A_Nuc_4.KeyDown, txtEW_Min_A_Nuc_5.KeyDown, txtEW_Max_A_Nuc_5.KeyDown
        Dim t As TextBox = sender
        ' Escape puts back the text captured on Enter. Suppressing the key stops it from reaching
        ' the box or the form.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            e.SuppressKeyPress = True
            t.Text = EWOrig_Edit
        End If
    End Sub

    Private Sub txtEW_Min_Nuc_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEW_Min_Nuc_1.Enter, txtEW_Max_Nuc_1.Enter, txtEW_Min_Nuc_2.Enter, txtEW_Max_Nuc_2.Enter, txtEW_Min_Nuc_3.Enter, txtEW_Max_Nuc_3.Enter, txtEW_Min_Nuc_4.Enter, txtEW_Max_Nuc_4.Enter, txtEW_Min_Nuc_5.Enter, txtEW_Max_Nuc_5.Enter, txtEW_Min_C_Nuc_1.Enter, txtEW_Max_C_Nuc_1.Enter, txtEW_Min_C_Nuc_2.Enter, txtEW_Max_C_Nuc_2.Enter, txtEW_Min_C_Nuc_3.Enter, txtEW_Max_C_Nuc_3.Enter, txtEW_Min_C_Nuc_4.Enter, txtEW_Max_C_Nuc_4.Enter, txtEW_Min_C_Nuc_5.Enter, txtEW_Max_C_Nuc_5.Enter, txtEW_Min_A_Nuc_1.Enter, txtEW_Max_A_Nuc_1.Enter, txtEW_Min_A_Nuc_2.Enter, txtEW_Max_A_Nuc_2.Enter, txtEW_Min_A_Nuc_3.Enter, txtEW_Max_A_Nuc_3.Enter, txtEW_Min_A_Nuc_4.Enter, txtEW_Max_A_Nuc_4.Enter, txtEW_Min_A_Nuc_5.Enter, txtEW_Max_A_Nuc_5.Enter
        Dim t As TextBox = sender

        ' Only captured while no original is held. Because a rejected value keeps focus in the
        ' box, the original stays tied to that box until it validates.
        If EWOrig_Edit = "" Then
            EWOrig_Edit = t.Text
        End If
    End Sub

    ''' <summary>
    ''' Leaving the energy-window tab pushes the on-screen values into ews so that calculations use
    ''' them. It does not save them.
    ''' </summary>
    Private Sub TabControl1_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Deselected
        If e.TabPage.Name = TAB_EW_NAME Then
            useChangedEWs()
        End If
    End Sub
#End Region

#Region "Exposure Radiation Nuclide"
    ''' <summary>
    ''' Both the ingestion and inhalation buttons call setLung on every transition, because lung
    ''' options only apply to inhalation.
    ''' </summary>
    Private Sub rbIngestion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIngestion.CheckedChanged

        setLung()
    End Sub
    Private Sub rbInhalation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbInhalation.CheckedChanged
        setLung()
    End Sub


    ''' <summary>
    ''' Each nuclide handler runs for the button being cleared as well as for the one being checked,
    ''' so nucChanged can also be called with the nuclide that was just deselected.
    ''' </summary>
    Private Sub rbCo60_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCo60.CheckedChanged
        nucChanged("Co-60")
    End Sub
    Private Sub rbSr90_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSr90.CheckedChanged
        nucChanged("Sr-90")
    End Sub
    Private Sub rbI131_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbI131.CheckedChanged
        nucChanged("I-131")
    End Sub
    Private Sub rbCs137_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCs137.CheckedChanged
        nucChanged("Cs-137")
    End Sub
    Private Sub rbIr192_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbIr192.CheckedChanged
        nucChanged("Ir-192")
    End Sub
    ''' <summary>
    ''' Tells ews which nuclide is active, then rebuilds the lung options, which depend on the
    ''' nuclide. It always returns True.
    ''' </summary>
    Private Function nucChanged(ByVal nuc As String) As Boolean 'called when changing nuclide
        ews.useNuc(nuc)
        setLung()

        nucChanged = True
    End Function

    'Display Lung groups when inhalation is selected. Called when nuclide selected or inhalation choosen, or when lung group selected.
    Private Function setLung() As Boolean
        ' Any change of route or nuclide resets the window set to primary. Checking rbEW_P raises
        ' its handler, which calls ews.usePrimary when the state actually changes.
        rbEW_P.Checked = True 'default to primary EWs

        ' The lung group only shows for inhalation with one of the five nuclides selected. With no
        ' nuclide selected it stays hidden even for inhalation.
        gbLung.Visible = (rbInhalation.Checked And (rbCo60.Checked Or rbSr90.Checked Or rbIr192.Checked Or rbI131.Checked Or rbCs137.Checked))

        If rbInhalation.Checked Then
            If rbCo60.Checked Then
                rbLung1.Text = "M - Unspecified compounds"
                rbLung2.Text = "S - Oxides, hydroxides, halides and nitrates"
                rbLung1.Visible = True : rbLung2.Visible = True
                rbLung3.Visible = False
                ' A lung choice that is still visible is kept. For example, if S (rbLung3) was
                ' picked for Ir-192 and Co-60 is then chosen, rbLung3 is hidden, nothing visible
                ' is checked, and the first option is selected.
                If Not (rbLung1.Checked Or rbLung2.Checked) Then
                    rbLung1.Checked = True
                End If
            ElseIf rbSr90.Checked Then
                rbLung1.Text = "F - Unspecified compounds"
                rbLung2.Text = "S - Strontium titanate (SrTiO3)"
                rbLung1.Visible = True : rbLung2.Visible = True
                rbLung3.Visible = False
                If Not (rbLung1.Checked Or rbLung2.Checked) Then
                    rbLung1.Checked = True
                End If
            ElseIf rbIr192.Checked Then
                rbLung1.Text = "F - Unspecified compounds"
                rbLung2.Text = "M - Metallic iridium, halides and nitrates "
                rbLung3.Text = "S - Oxides and hydroxides"
                rbLung1.Visible = True : rbLung2.Visible = True : rbLung3.Visible = True
                If Not (rbLung1.Checked Or rbLung2.Checked Or rbLung3.Checked) Then
                    rbLung1.Checked = True
                End If
            ElseIf rbI131.Checked Then
                ' With only one lung class on offer, the first option is always forced, so
                ' getLungType returns "F".
                rbLung1.Text = "F - All compounds"
                rbLung1.Visible = True : rbLung2.Visible = False : rbLung3.Visible = False
                rbLung1.Checked = True
            ElseIf rbCs137.Checked Then
                rbLung1.Text = "F - All compounds"
                rbLung1.Visible = True : rbLung2.Visible = False : rbLung3.Visible = False
                rbLung1.Checked = True
            End If
        End If
        ' The screen refresh comes last, so it sees the final lung and window-set choices.
        setOptionsOnScreen()
        setLung = True
    End Function
#End Region

#Region "Patient Age Units"
    Private Sub rbAgeUnitsYears_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAgeUnitsYears.CheckedChanged
        ' Loading happens only for the button that became checked, but the refresh runs for both
        ' transitions.
        If rbAgeUnitsYears.Checked Then
            ages.loadYears(Me.cboAge)
        End If 'updating radio button raises this event twice, one from inside and one here
        setOptionsOnScreen()
    End Sub
    Private Sub rbAgeUnitsMonths_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAgeUnitsMonths.CheckedChanged
        If rbAgeUnitsMonths.Checked Then
            ' Month ages force sex off and both sex buttons cleared, and make weight available and
            ' required.
            gbSex.Enabled = False : rbSexFemale.Checked = False : rbSexMale.Checked = False 'default back to a controlled state
            gbWeight.Enabled = True
            ages.loadMonths(Me.cboAge)
            weights.setRequired(gbWeight.Enabled)
        End If 'updating radio button raises this event twice, one from inside and one here
        setOptionsOnScreen()
    End Sub
#End Region


#Region "Instrument Choice"
    Private Sub cmboInstrument_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmboInstrument.SelectedIndexChanged
        ' setCurrent selects the device by the combo text and returns it, and ews.init is given
        ' that device.
        Dim d As Device = devs.setCurrent(cmboInstrument.Text)
        cmdEW_Save.Enabled = True : cmdEW_Default.Enabled = True : cmdEW_Edit.Enabled = True
        rbEW_P.Checked = True

        ' init resets the window state for the new device, so the active nuclide has to be
        ' re-applied afterwards. That is why the nuclide chain below follows this call.
        ews.init(d) 'reset it

        'reset the radio button
        If rbCo60.Checked Then
            nucChanged("Co-60")
        ElseIf rbSr90.Checked Then
            nucChanged("Sr-90")
        ElseIf rbI131.Checked Then
            nucChanged("I-131")
        ElseIf rbCs137.Checked Then
            nucChanged("Cs-137")
        ElseIf rbIr192.Checked Then
            nucChanged("Ir-192")
        End If

        ' Each device supplies its own count units, so both the measured and background unit lists
        ' are reloaded. The cpm conversions depend on these unit strings.
        devs.loadComboUnits(cmboInstrument.Text, cboCountUnits)
        devs.loadComboUnits(cmboInstrument.Text, cboBGroundUnits)
        EW_Show(False)
        setOptionsOnScreen()

    End Sub
#End Region

    Private Sub txtWeight_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeight.TextChanged
        ' The Boolean result is ignored. The call is made for its side effect of trimming the bad
        ' character.
        isPositiveNumValid(txtWeight) 'force positive numbers
    End Sub

    ''' <summary>
    ''' Age decides which inputs apply. Age 0 disables sex and weight. Above 15, sex is enabled and
    ''' weight is not. Exactly 15 disables both. Any other value enables weight only, so age 10
    ''' enables weight and clears both sex buttons.
    ''' </summary>
    Private Sub cboAge_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAge.SelectedIndexChanged
        Dim age As Double = ages.getAge(Me.cboAge)
        If age = 0 Then
            gbSex.Enabled = False
            gbWeight.Enabled = False
        ElseIf age > 15 Then
            gbSex.Enabled = True
            gbWeight.Enabled = False
        ElseIf age = 15 Then
            gbSex.Enabled = False
            gbWeight.Enabled = False
        Else
            gbSex.Enabled = False
            gbWeight.Enabled = True
        End If

        ' Disabled inputs are also cleared, so hidden or stale values cannot reach later
        ' calculations.
        If Not gbSex.Enabled Then
            rbSexMale.Checked = False
            rbSexFemale.Checked = False
        End If
        If Not gbWeight.Enabled Then txtWeight.Text = ""
        ' Weight is required exactly when its group is enabled.
        weights.setRequired(gbWeight.Enabled)
        setOptionsOnScreen()
    End Sub

    Private Sub cboBGroundUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBGroundUnits.SelectedIndexChanged
        setOptionsOnScreen()
    End Sub

    Private Sub cboCountUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCountUnits.SelectedIndexChanged
        setOptionsOnScreen()
    End Sub


#Region "Click events: radio buttons"
    Private Sub rbChest_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbChest.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbAbdomen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAbdomen.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbThyroid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbThyroid.CheckedChanged
        setOptionsOnScreen()
    End Sub


    Private Sub rbAnterior_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAnterior.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbPosterior_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPosterior.CheckedChanged
        setOptionsOnScreen()
    End Sub


    Private Sub rbWeightLbs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWeightLbs.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbWeightKgs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWeightKgs.CheckedChanged
        setOptionsOnScreen()
    End Sub


    Private Sub rbDistance1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDistance1.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbDistance2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDistance2.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbDistance3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDistance3.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbDistance4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDistance4.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub rbDistanceOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDistanceOther.CheckedChanged
        setOptionsOnScreen()
    End Sub
    Private Sub txtDistanceOther_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDistanceOther.Leave
        setOptionsOnScreen()
    End Sub
    Private Sub cbDistanceOther_Units_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDistanceOther_Units.SelectedIndexChanged
        setOptionsOnScreen()
    End Sub


    ''' <summary>
    ''' Each window-set button switches ews to its set. The handler also fires when the button is
    ''' cleared, so the cleared button's use* call runs as well as the newly checked one's.
    ''' </summary>
    Private Sub rbEW_P_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEW_P.CheckedChanged
        ews.usePrimary()
        setOptionsOnScreen()
    End Sub
    Private Sub rbEW_C_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEW_C.CheckedChanged
        ews.useCustom()
        setOptionsOnScreen()
    End Sub
    Private Sub rbEW_A_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEW_A.CheckedChanged
        ews.useAlternate()
        setOptionsOnScreen()
    End Sub
#End Region

    ''' <summary>
    ''' Opens Explorer with the label text as its argument. Any failure to start it is swallowed, so
    ''' a click on a bad path does nothing.
    ''' </summary>
    Private Sub lblPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPath.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", lblPath.Text)
        Catch ex As Exception

        End Try
    End Sub

End Class
