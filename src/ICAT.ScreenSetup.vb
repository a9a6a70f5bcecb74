' Drives the main form's screens. It does one-time setup, resets the incident, patient and result
' fields, and saves and restores settings in a line-per-value params file. It also enforces which
' choices are allowed for the selected instrument, nuclide and pathway, shows energy-window
' tables, and prints a text stream page by page. init reads the params and then calls EW_Show and
' init_Patient, which calls init_Results and then setOptionsOnScreen. The shared state is
' objStreamToPrint, the two-slot Results_* arrays (slot 0 for rem, 1 for SI), the dontRecurse flag
' and devDists, whose slot 0 is the typed distance and slots 1 to 4 the preset distances.
Imports System.IO
Imports System.Math

Partial Public Class ICAT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' PrintPage handler that draws lines from objStreamToPrint down the margin area until the page
    ''' is full or the stream ends. The stream stays positioned where this page stopped, so the next
    ''' PrintPage call resumes with the next unread line.
    ''' </summary>
    Private Sub objPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intLinesPrinted As Integer
        Dim sngLinesPerPage, sngLeftMargin, sngTopMargin, sngLinePos As Single
        Dim strLineToPrint As String

        intLinesPrinted = 0
        sngLeftMargin = e.MarginBounds.Left
        sngTopMargin = e.MarginBounds.Top
        ' Number of text lines that fit on the page. For example, a margin height of 1000 with a
        ' font height of 20 gives 50, so lines are drawn at the top margin plus 0, 20, and so on
        ' up to 980.
        sngLinesPerPage = e.MarginBounds.Height / objPrintFont.GetHeight(e.Graphics)

        strLineToPrint = objStreamToPrint.ReadLine()
        Do While (intLinesPrinted < sngLinesPerPage And (Not strLineToPrint Is Nothing))
            sngLinePos = sngTopMargin + (intLinesPrinted * objPrintFont.GetHeight(e.Graphics))
            e.Graphics.DrawString(strLineToPrint, objPrintFont, Brushes.Black, sngLeftMargin, sngLinePos, New StringFormat())
            intLinesPrinted = intLinesPrinted + 1
            ' Reads the next line only if another line still fits. A line read at the bottom of a
            ' full page would be consumed without being drawn and would be lost from the printout.
            If intLinesPrinted < sngLinesPerPage Then
                strLineToPrint = objStreamToPrint.ReadLine()
            End If
        Loop

        ' Peek returns -1 at the end of the stream, so another page is requested only while unread
        ' text remains.
        If objStreamToPrint.Peek() <> -1 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub


    ''' <summary>
    ''' Copies the stored results for the chosen unit system into the result boxes and unit labels,
    ''' or blanks them all when there are no results. The outer test runs while iResultsUnits is
    ''' still 0, so it looks only at the slot-0 strings. Always returns True.
    ''' </summary>
    Private Function displayResults() As Boolean
        Dim iResultsUnits As Long

        If Results_Intake(iResultsUnits) <> "" Or _
           Results_CED_Now(iResultsUnits) <> "" Or _
           Results_CED_Lifetime(iResultsUnits) <> "" Then
            ' The rem button selects slot 0 and any other choice selects slot 1 of each Results_*
            ' array.
            If rbResultsUnits_rem.Checked = True Then
                iResultsUnits = 0
            Else
                iResultsUnits = 1
            End If
            txtResults_Intake.Text = Results_Intake(iResultsUnits)
            txtResults_CED_Now.Text = Results_CED_Now(iResultsUnits)
            txtResults_CED_Lifetime.Text = Results_CED_Lifetime(iResultsUnits)

            lblResults_Intake_Units.Text = Results_Intake_Units(iResultsUnits)
            lblResults_CED_Now_Units.Text = Results_CED_Units(iResultsUnits)
            lblResults_CED_Lifetime_Units.Text = Results_CED_Units(iResultsUnits)

            ' After more than 30 days since exposure, the current-value box is blanked and
            ' lblCumulative is shown instead. At 30 days or fewer, all three values are displayed.
            If getElapsedDaysFromExposure() <= 30 Then
                lblCumulative.Visible = False
            Else
                lblCumulative.Visible = True
                txtResults_CED_Now.Text = ""
                lblResults_CED_Now_Units.Text = "."
            End If
        Else
            txtResults_Intake.Text = ""
            txtResults_CED_Now.Text = ""
            txtResults_CED_Lifetime.Text = ""

            lblResults_Intake_Units.Text = "."
            lblResults_CED_Now_Units.Text = "."
            lblResults_CED_Lifetime_Units.Text = "."

            ' The label's visibility follows the same 30-day rule even when there are no results,
            ' so it stays consistent with the exposure date.
            If getElapsedDaysFromExposure() <= 30 Then
                lblCumulative.Visible = False
            Else
                lblCumulative.Visible = True
            End If
        End If

        Return True
    End Function


    Private Sub cmdNewPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPatient.Click
        init_Patient()
    End Sub


    Private Sub cmdResetIncident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetIncident.Click
        init_Incident()
    End Sub


    ''' <summary>
    ''' One-time setup. The second block ends the program if the quick-reference file cannot be
    ''' loaded.
    ''' </summary>
    Private Sub init()
        'things that need to be done once!

        'Paths
        Try
            ' An exception in this block is shown, and the steps after the failing one are skipped.
            lblPath.Text = path.PatientData()

            ' The order matters. The device list must be loaded into cmboInstrument before
            ' params_Read sets its text, and EW_Show and init_Patient run after the params so they
            ' reflect the restored instrument and options.
            lblVersion.Text = vers.getVersion

            devs.init()
            ews.init(Nothing)

            ages.init(cboAge)
            devs.loadCombo(cmboInstrument)

            params_Read()
            EW_Show(False)
            init_Patient()
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


        Try
            ' The RTF text is loaded as a whole from txtFileName_QuickRef, and any failure shows
            ' the message and then stops the application with End.
            rtfQuickHelp.Rtf = File.ReadAllText(txtFileName_QuickRef)
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try
    End Sub


    'These should be in Read_Params
    Private Sub init_Incident()
        'call things you want after input data has been used
        'do NOT read from file or anything else

        rbCo60.Checked = False
        ' Clears every nuclide, lung, pathway, location and position choice, so no option stays
        ' selected from the previous incident.
        rbSr90.Checked = False
        rbI131.Checked = False
        rbCs137.Checked = False
        rbIr192.Checked = False

        rbLung1.Checked = False
        rbLung2.Checked = False
        rbLung3.Checked = False
        rbInhalation.Checked = False
        rbIngestion.Checked = False

        rbAbdomen.Checked = False
        rbChest.Checked = False
        rbThyroid.Checked = False
        rbAnterior.Checked = False
        rbPosterior.Checked = False

        ' The date picker gets dateInitialValue alone. The time picker gets that date joined to
        ' timeInitialValue with a space, and CDate parses the combined string.
        dtExposureDate.Value = CDate(dateInitialValue())
        dtExposureTime.Value = CDate(dateInitialValue() & " " & timeInitialValue())
        txtBGroundAnt.Text = ""
        txtBGroundDurationAnt.Text = ""
        txtCountAnt.Text = ""
        txtCountDurationAnt.Text = ""

        rbEW_A.Checked = False
        rbEW_C.Checked = False
        ' The primary energy window is the default selection for a new incident.
        rbEW_P.Checked = True

        ' Also resets the patient, which clears the results and reapplies the option rules.
        init_Patient()
    End Sub


    'These should be in Read_Params
    Private Sub init_Patient()
        txtFirstName.Text = ""
        txtLastName.Text = ""

        rbSexMale.Checked = False
        rbSexFemale.Checked = False
        ' The sex and weight groups start disabled. Nothing in this file re-enables them.
        gbSex.Enabled = False

        txtWeight.Text = ""
        rbWeightLbs.Checked = True
        gbWeight.Enabled = False

        rbAgeUnitsYears.Checked = True
        txtCountAnt.Text = ""
        txtCountDurationAnt.Text = ""

        txtNotes.Text = ""

        'optionally put in Read_Params
        ages.init(cboAge)
        ' weights is reset together with the weight text, so getMinDistance_ft sees no weight
        ' until a new one is entered.
        weights.init()


        ' Scan date and time default to the current moment.
        dtScanDate.Value = Now
        dtScanTime.Value = Now

        ' Selects the first age entry, which requires ages.init to have filled cboAge with at
        ' least one item.
        cboAge.Text = cboAge.Items(0)


        rbDistance1.Checked = False
        rbDistance2.Checked = False
        rbDistance3.Checked = False
        rbDistance4.Checked = False
        rbDistanceOther.Checked = False
        txtDistanceOther.Text = ""

        ' Clears any results first, then recomputes which distance, location and position choices
        ' are allowed for the now-empty patient.
        init_Results()
        setOptionsOnScreen()
    End Sub


    ''' <summary>
    ''' Empties both unit slots of every result array, so displayResults takes its blank branch.
    ''' Clearing strFileName and disabling Print ensures nothing is printed until new results exist.
    ''' </summary>
    Private Sub init_Results()
        txtResults_Intake.Text = ""
        txtResults_CED_Now.Text = ""
        txtResults_CED_Lifetime.Text = ""

        Results_Intake(0) = ""
        Results_Intake(1) = ""

        Results_CED_Now(0) = ""
        Results_CED_Now(1) = ""

        Results_CED_Lifetime(0) = ""
        Results_CED_Lifetime(1) = ""

        strFileName = ""
        cmdPrint.Enabled = False
    End Sub


    ''' <summary>
    ''' Restores the saved settings from txtFileName_Params, one value per line in the exact order
    ''' params_Write uses. If any step fails, values read before the failure are overwritten by the
    ''' hard-coded defaults below, and any error while applying the defaults is ignored.
    ''' </summary>
    Private Sub params_Read()
        Dim sr As StreamReader = Nothing
        Try
            sr = New StreamReader(txtFileName_Params)

            'read in from a file
            cmboInstrument.Text = sr.ReadLine
            ' CBool accepts the True and False text that StreamWriter.WriteLine writes for a
            ' Boolean. Any other text throws an exception and switches to the defaults.
            rbCo60.Checked = CBool(sr.ReadLine)
            rbSr90.Checked = CBool(sr.ReadLine)
            rbI131.Checked = CBool(sr.ReadLine)
            rbCs137.Checked = CBool(sr.ReadLine)
            rbIr192.Checked = CBool(sr.ReadLine)
            rbLung1.Checked = CBool(sr.ReadLine)
            rbLung2.Checked = CBool(sr.ReadLine)
            rbLung3.Checked = CBool(sr.ReadLine)
            rbInhalation.Checked = CBool(sr.ReadLine)
            rbIngestion.Checked = CBool(sr.ReadLine)

            rbResultsUnits_rem.Checked = CBool(sr.ReadLine)
            rbResultsUnits_SI.Checked = CBool(sr.ReadLine)

            cboBGroundUnits.Text = sr.ReadLine
            cboCountUnits.Text = sr.ReadLine

            rbEW_P.Checked = CBool(sr.ReadLine)
            rbEW_C.Checked = CBool(sr.ReadLine)
            rbEW_A.Checked = CBool(sr.ReadLine)

            ' Dates and times are restored as the picker's display text rather than as a parsed
            ' value.
            dtExposureDate.Text = sr.ReadLine
            dtExposureTime.Text = sr.ReadLine
            txtBGroundAnt.Text = sr.ReadLine
            txtBGroundDurationAnt.Text = sr.ReadLine

            rbTP_ExtraWide.Checked = CBool(sr.ReadLine)
            rbTP_StandardWidth.Checked = CBool(sr.ReadLine)

            sr.Close()
        Catch exp As Exception
            ' Closes the reader on failure so the params file is not left open for a later
            ' params_Write.
            If sr IsNot Nothing Then sr.Close()
            Err.Clear()

            Try
                'if can't read, try to set default values
                cmboInstrument.Text = "Ludlum 44-2"
                rbCo60.Checked = False
                rbSr90.Checked = False
                rbI131.Checked = False
                rbCs137.Checked = False
                rbIr192.Checked = False

                rbLung1.Checked = False
                rbLung2.Checked = False
                rbLung3.Checked = False
                rbInhalation.Checked = False
                rbIngestion.Checked = False

                rbResultsUnits_rem.Checked = True
                rbResultsUnits_SI.Checked = False

                cboBGroundUnits.Text = "cpm"
                cboCountUnits.Text = "cpm"

                rbEW_P.Checked = True
                rbEW_C.Checked = False
                rbEW_A.Checked = False

                dtExposureDate.Value = Now
                dtExposureTime.Value = Now
                txtBGroundAnt.Text = ""
                txtBGroundDurationAnt.Text = ""

                rbTP_ExtraWide.Checked = False
                rbTP_StandardWidth.Checked = True
            Catch exp2 As Exception
            End Try
        End Try

    End Sub


    ''' <summary>
    ''' Saves the current settings as 24 lines: the instrument, 5 nuclides, 5 lung and pathway
    ''' choices, 2 result units, 2 count units, 3 window choices, 4 exposure and background values,
    ''' and 2 width choices. Any change here must be mirrored line for line in params_Read. A write
    ''' failure shows the message and ends the program. Otherwise the function returns True.
    ''' </summary>
    Private Function params_Write() As Boolean
        Try
            ' The False argument overwrites the file instead of appending, so the file always
            ' holds exactly one settings set.
            Dim sw As StreamWriter = New StreamWriter(txtFileName_Params, False)

            sw.WriteLine(cmboInstrument.Text)
            sw.WriteLine(rbCo60.Checked)
            sw.WriteLine(rbSr90.Checked)
            sw.WriteLine(rbI131.Checked)
            sw.WriteLine(rbCs137.Checked)
            sw.WriteLine(rbIr192.Checked)
            sw.WriteLine(rbLung1.Checked)
            sw.WriteLine(rbLung2.Checked)
            sw.WriteLine(rbLung3.Checked)
            sw.WriteLine(rbInhalation.Checked)
            sw.WriteLine(rbIngestion.Checked)
            sw.WriteLine(rbResultsUnits_rem.Checked)
            sw.WriteLine(rbResultsUnits_SI.Checked)
            sw.WriteLine(cboBGroundUnits.Text)
            sw.WriteLine(cboCountUnits.Text)
            sw.WriteLine(rbEW_P.Checked)
            sw.WriteLine(rbEW_C.Checked)
            sw.WriteLine(rbEW_A.Checked)
            sw.WriteLine(dtExposureDate.Text)
            sw.WriteLine(dtExposureTime.Text)
            sw.WriteLine(txtBGroundAnt.Text)
            sw.WriteLine(txtBGroundDurationAnt.Text)
            sw.WriteLine(rbTP_ExtraWide.Checked)
            sw.WriteLine(rbTP_StandardWidth.Checked)

            sw.Close()
        Catch excpt As Exception
            MessageBox.Show(excpt.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try

        Return True
    End Function


    ''' <summary>
    ''' Reapplies every rule about which choices are visible, enabled or forced for the current
    ''' instrument, nuclide, pathway, distance and count units. Setting Checked and Text here can
    ''' raise control events that call back into this method, and the dontRecurse flag makes those
    ''' nested calls return at once.
    ''' </summary>
    Private Function setOptionsOnScreen() As Boolean
        If dontRecurse = True Then Return True
        dontRecurse = True

        'Put height and weight where they are in metric
        weights.setWeight(txtWeight.Text, rbWeightLbs.Checked, rbWeightKgs.Checked)

        'What is allowed for the counting instrument
        gbTP_AdditionalInfo.Visible = False
        ' Baseline state before the instrument-specific rules. Thyroid starts disabled and is
        ' enabled below only for I-131 on the face-type instruments.
        gbLocation.Enabled = True
        gbPosition.Enabled = True
        rbThyroid.Enabled = False
        rbPosterior.Enabled = True
        rbDistanceOther.Enabled = True

        ' An instrument text that matches none of these cases keeps the baseline settings and
        ' leaves devDists as the previous call set it.
        Select Case cmboInstrument.Text
            Case "TPM-903B"
                gbTP_AdditionalInfo.Visible = True
                ' The TPM-903B shows its extra options and forces an anterior position with no
                ' body location selected.
                devDists.init()
                gbLocation.Enabled = False
                rbAbdomen.Checked = False
                rbThyroid.Checked = False
                rbChest.Checked = False

                gbPosition.Enabled = False
                rbAnterior.Checked = True
                rbPosterior.Checked = False

            Case "Ludlum 44-2"
                lblDistanceToDetector.Text = "Distance to front of detector"
                devDists.init(D_NOT_SET, D_ZERO_FEET, D_ONE_FOOT, D_NOT_SET, D_NOT_SET)
                If selectedNuc() = "I-131" Then rbThyroid.Enabled = True

                'Ludlum 44-2 has face mounted detector
                'so the part being measured is against the face
                If rbThyroid.Checked = True Then
                    rbAnterior.Checked = True
                    gbPosition.Enabled = False
                    rbPosterior.Enabled = False
                    ' For a thyroid count, the first preset distance becomes the phantom-based
                    ' minimum distance in feet for this instrument and patient.
                    devDists.set1(1, getMinDistance_ft(cmboInstrument.Text), "feet")
                End If

            Case "Captus 3000"
                lblDistanceToDetector.Text = "Distance to front of collimator"
                devDists.init(D_NOT_SET, D_ZERO_FEET, D_ONE_FOOT, D_NOT_SET, D_NOT_SET)
                If selectedNuc() = "I-131" Then rbThyroid.Enabled = True

                If rbThyroid.Checked = True Then
                    rbAnterior.Checked = True
                    gbPosition.Enabled = False
                    rbPosterior.Enabled = False
                    devDists.set1(1, getMinDistance_ft(cmboInstrument.Text), "feet")
                    ' For a patient older than 17, the distance presets are reset to a single
                    ' zero-feet choice that is forced on, and the typed distance is disabled. This
                    ' replaces the minimum distance set just above.
                    If ages.getAge(cboAge) > 17 Then
                        devDists.init(D_NOT_SET, D_ZERO_FEET, D_NOT_SET, D_NOT_SET, D_NOT_SET)
                        rbDistanceOther.Enabled = False
                        rbDistance1.Checked = True
                    End If

                End If

            Case "Exposure Rate"
                lblDistanceToDetector.Text = "Distance to center of detector"
                devDists.init(D_NOT_SET, D_TWO_INCHES, D_ONE_FOOT, D_TWO_FEET, D_THREE_FEET)
                If selectedNuc() = "I-131" Then rbThyroid.Enabled = True

                If rbThyroid.Checked = True Then
                    rbAnterior.Checked = True
                    gbPosition.Enabled = False
                    rbPosterior.Enabled = False
                    ' For a thyroid count, the choices are reduced to two inches and one foot.
                    devDists.init(D_NOT_SET, D_TWO_INCHES, D_ONE_FOOT, D_NOT_SET, D_NOT_SET)
                End If

        End Select


        ' Slots 1 to 4 of devDists feed the four preset buttons. A slot that is not set hides its
        ' button, and the whole group is disabled when no slot is set.
        rbDistance1.Text = devDists.label(1)
        rbDistance2.Text = devDists.label(2)
        rbDistance3.Text = devDists.label(3)
        rbDistance4.Text = devDists.label(4)

        rbDistance1.Visible = devDists.isSet(1)
        rbDistance2.Visible = devDists.isSet(2)
        rbDistance3.Visible = devDists.isSet(3)
        rbDistance4.Visible = devDists.isSet(4)

        gbDistance.Enabled = devDists.isSet(1) Or devDists.isSet(2) Or devDists.isSet(3) Or devDists.isSet(4)

        txtDistanceOther.Enabled = rbDistanceOther.Checked
        cbDistanceOther_Units.Enabled = rbDistanceOther.Checked


        ' When the typed distance is chosen and has no units yet, slot 0 is cleared and the first
        ' unit entry is selected. Slot 0 then takes Val of the text, so an entry of 12abc stores
        ' 12 in the chosen units.
        If rbDistanceOther.Checked = True Then
            If cbDistanceOther_Units.Text = "" Then
                devDists.set1(0, D_NOT_SET, "")
                cbDistanceOther_Units.Text = cbDistanceOther_Units.Items(0)
            End If

            If txtDistanceOther.Text <> "" Then devDists.set1(0, Val(txtDistanceOther.Text), cbDistanceOther_Units.Text)
        Else
            ' Without the typed distance, slot 0 and its text and units are cleared so that
            ' getDist_cm cannot return a stale value.
            devDists.set1(0, D_NOT_SET, "")
            txtDistanceOther.Text = ""
            cbDistanceOther_Units.SelectedIndex = -1
        End If

        'Only enable units for CountDuration if one of the total count values is selected
        txtCountDurationAnt.Enabled = (cboCountUnits.Text = "total counts") Or (cboCountUnits.Text = "total kcounts")
        ' Durations matter only for total-count units. For rate units such as cpm, the duration
        ' boxes and their labels are disabled.
        lblCountDuration.Enabled = txtCountDurationAnt.Enabled
        txtBGroundDurationAnt.Enabled = (cboBGroundUnits.Text = "total counts") Or (cboBGroundUnits.Text = "total kcounts")
        lblBGroundDuration.Enabled = txtBGroundDurationAnt.Enabled

        'only I-131 has thyroid
        If rbI131.Checked = False Then rbThyroid.Checked = False

        'only ingestion has an abdomen, else only inhalation has chest
        rbAbdomen.Enabled = rbIngestion.Checked
        ' rbChest.Enabled still holds the value set on the previous call, because it is updated
        ' only below. For example, switching from inhalation to ingestion first unchecks the
        ' abdomen, then checks the chest, then disables and unchecks the chest and checks the
        ' abdomen.
        If rbAbdomen.Enabled = False Then
            rbAbdomen.Checked = False
            If rbThyroid.Enabled = False Then
                If rbChest.Enabled = True Then rbChest.Checked = True
            End If
        End If
        rbChest.Enabled = rbInhalation.Checked
        If rbChest.Enabled = False Then
            rbChest.Checked = False
            If rbThyroid.Enabled = False Then
                If rbAbdomen.Enabled = True Then rbAbdomen.Checked = True
            End If
        End If


        'make sure some position is checked
        If rbAnterior.Checked = False And rbPosterior.Checked = False Then rbAnterior.Checked = True

        If rbIngestion.Checked = True Then
            ' The exposure-date caption names the chosen pathway, or both pathways when neither is
            ' chosen.
            lblPathway.Text = "Date client ingested radioactive material"
        Else
            If rbInhalation.Checked = True Then
                lblPathway.Text = "Date client inhaled radioactive material"
            Else
                lblPathway.Text = "Date client inhaled or ingested radioactive material"
            End If
        End If

        ' Each energy-window column is drawn in bold only while its window choice is checked.
        lblEW_TopLabel_Min_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_TopLabel_Min_P)
        lblEW_BotLabel_Min_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_BotLabel_Min_P)
        lblEW_Units_Min_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_Units_Min_P)
        lblEW_TopLabel_Max_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_TopLabel_Max_P)
        lblEW_BotLabel_Max_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_BotLabel_Max_P)
        lblEW_Units_Max_P.Font = boldLabelIf(rbEW_P.Checked, lblEW_Units_Max_P)

        lblEW_TopLabel_Min_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_TopLabel_Min_C)
        lblEW_BotLabel_Min_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_BotLabel_Min_C)
        lblEW_Units_Min_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_Units_Min_C)
        lblEW_TopLabel_Max_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_TopLabel_Max_C)
        lblEW_BotLabel_Max_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_BotLabel_Max_C)
        lblEW_Units_Max_C.Font = boldLabelIf(rbEW_C.Checked, lblEW_Units_Max_C)

        lblEW_TopLabel_Min_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_TopLabel_Min_A)
        lblEW_BotLabel_Min_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_BotLabel_Min_A)
        lblEW_Units_Min_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_Units_Min_A)
        lblEW_TopLabel_Max_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_TopLabel_Max_A)
        lblEW_BotLabel_Max_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_BotLabel_Max_A)
        lblEW_Units_Max_A.Font = boldLabelIf(rbEW_A.Checked, lblEW_Units_Max_A)


        ' The Sr-90 button is always hidden, matching nucRbVisible, which hides the Sr-90 window
        ' rows.
        rbSr90.Visible = False


        ' Clears the flag so the next change event can run this method again.
        dontRecurse = False

        setOptionsOnScreen = True
    End Function


    ''' <summary>
    ''' Builds a new font from the label's current font with its style set to either Bold or
    ''' Regular. Any other style on the label, such as italic, is not kept.
    ''' </summary>
    Private Function boldLabelIf(ByVal tf As Boolean, ByVal lbl As Label) As Font
        boldLabelIf = New Font(lbl.Font, IIf(tf, FontStyle.Bold, FontStyle.Regular))
    End Function


    ''' <summary>
    ''' Returns the minimum detector distance in feet for the given instrument, using weight in
    ''' kilograms first, then age, otherwise 0.
    ''' </summary>
    Private Function getMinDistance_ft(ByVal instr As String) As Single
        Dim m As Single
        Dim age, w As Double

        m = 0

        ' Only these two instruments have a minimum distance, and for any other the result is 0.
        ' Weight is preferred, then age, else 0.
        If instr = "Ludlum 44-2" Or instr = "Captus 3000" Then
            w = weights.getWeight_Kgs()
            age = ages.getAge(cboAge)

            'Use weight if available, else age if available, else zero
            If w > 0 Then
                m = phan.getMinDistance_wgt_cm(instr, w)
            Else
                If age > 0 Then
                    m = phan.getMinDistance_age_cm(instr, age)
                Else
                    m = 0
                End If
            End If
        End If

        ' The phantom lookups return centimetres, so the result is converted to feet here. A
        ' result of 0 stays 0.
        getMinDistance_ft = m * Distances.CM_TO_FT
    End Function


    ''' <summary>
    ''' Returns the distance of the first checked distance button, checking the presets 1 to 4 in
    ''' order and then the typed distance in slot 0. If no button is checked, the result is 0.
    ''' </summary>
    Public Function getDist_cm() As Single
        'get distance measured from detector
        Dim fDist As Single

        fDist = 0
        If rbDistance1.Checked = True Then
            fDist = devDists.getDist_cm(1)
        ElseIf rbDistance2.Checked = True Then
            fDist = devDists.getDist_cm(2)
        ElseIf rbDistance3.Checked = True Then
            fDist = devDists.getDist_cm(3)
        ElseIf rbDistance4.Checked = True Then
            fDist = devDists.getDist_cm(4)
        ElseIf rbDistanceOther.Checked = True Then
            fDist = devDists.getDist_cm(0)
        End If

        Return fDist
    End Function


    ''' <summary>
    ''' Returns the name of the first checked nuclide button, in the order Co-60, Cs-137, I-131,
    ''' Ir-192, Sr-90, or an empty string when none is checked. setOptionsOnScreen compares it with
    ''' I-131 to allow the thyroid choice.
    ''' </summary>
    Private Function selectedNuc() As String
        Dim s As String

        If rbCo60.Checked = True Then
            s = "Co-60"
        ElseIf rbCs137.Checked = True Then
            s = "Cs-137"
        ElseIf rbI131.Checked = True Then
            s = "I-131"
        ElseIf rbIr192.Checked = True Then
            s = "Ir-192"
        ElseIf rbSr90.Checked = True Then
            s = "Sr-90"
        Else
            s = ""
        End If

        Return s
    End Function


    ''' <summary>
    ''' A row is shown unless its nuclide at that index is Sr-90.
    ''' </summary>
    Private Function nucRbVisible(ByVal indx As Short) As Boolean
        Return nucs.getNucName(indx) <> "Sr-90"
    End Function


    ''' <summary>
    ''' Loads the energy windows of the current device and fills the five nuclide rows for the
    ''' primary, custom and alternate sets. The energy-window tab is enabled only if the device list
    ''' allows windows, and the fields are left disabled by enableEWs(False). useOriginal is passed
    ''' on unchanged to ews.loadEnergyWindows.
    ''' </summary>
    Private Sub EW_Show(Optional ByVal useOriginal As Boolean = False)
        Dim dev As Device

        dev = devs.getCurrent()

        lblInstrument.Text = cmboInstrument.Text
        lblInstrument_Background.Text = cmboInstrument.Text
        Me.TabControl1.TabPages(TAB_EW_NAME).Enabled = devs.canUseWindows()

        ews.loadEnergyWindows(dev, useOriginal)

        lblEW_Title.Text = "Energy windows for " & ews.getCurrentInstrument()

        ' All six unit labels show the same units from ews.
        lblEW_Units_Min_P.Text = ews.getUnits()
        lblEW_Units_Max_P.Text = lblEW_Units_Min_P.Text
        lblEW_Units_Min_C.Text = lblEW_Units_Min_P.Text
        lblEW_Units_Max_C.Text = lblEW_Units_Min_P.Text
        lblEW_Units_Min_A.Text = lblEW_Units_Min_P.Text
        lblEW_Units_Max_A.Text = lblEW_Units_Min_P.Text

        ' Each row's three calls share one name box, so it is written three times with the same
        ' nuclide name.
        Call EW_ShowLine(EnergyWindow.PRIMARY, ews.nucName(0), txtEW_Nuc_1, txtEW_Min_Nuc_1, txtEW_Max_Nuc_1, nucRbVisible(0))
        Call EW_ShowLine(EnergyWindow.CUSTOM, ews.nucName(0), txtEW_Nuc_1, txtEW_Min_C_Nuc_1, txtEW_Max_C_Nuc_1, nucRbVisible(0))
        Call EW_ShowLine(EnergyWindow.ALTERNATE, ews.nucName(0), txtEW_Nuc_1, txtEW_Min_A_Nuc_1, txtEW_Max_A_Nuc_1, nucRbVisible(0))

        Call EW_ShowLine(EnergyWindow.PRIMARY, ews.nucName(1), txtEW_Nuc_2, txtEW_Min_Nuc_2, txtEW_Max_Nuc_2, nucRbVisible(1))
        Call EW_ShowLine(EnergyWindow.CUSTOM, ews.nucName(1), txtEW_Nuc_2, txtEW_Min_C_Nuc_2, txtEW_Max_C_Nuc_2, nucRbVisible(1))
        Call EW_ShowLine(EnergyWindow.ALTERNATE, ews.nucName(1), txtEW_Nuc_2, txtEW_Min_A_Nuc_2, txtEW_Max_A_Nuc_2, nucRbVisible(1))

        Call EW_ShowLine(EnergyWindow.PRIMARY, ews.nucName(2), txtEW_Nuc_3, txtEW_Min_Nuc_3, txtEW_Max_Nuc_3, nucRbVisible(2))
        Call EW_ShowLine(EnergyWindow.CUSTOM, ews.nucName(2), txtEW_Nuc_3, txtEW_Min_C_Nuc_3, txtEW_Max_C_Nuc_3, nucRbVisible(2))
        Call EW_ShowLine(EnergyWindow.ALTERNATE, ews.nucName(2), txtEW_Nuc_3, txtEW_Min_A_Nuc_3, txtEW_Max_A_Nuc_3, nucRbVisible(2))

        Call EW_ShowLine(EnergyWindow.PRIMARY, ews.nucName(3), txtEW_Nuc_4, txtEW_Min_Nuc_4, txtEW_Max_Nuc_4, nucRbVisible(3))
        Call EW_ShowLine(EnergyWindow.CUSTOM, ews.nucName(3), txtEW_Nuc_4, txtEW_Min_C_Nuc_4, txtEW_Max_C_Nuc_4, nucRbVisible(3))
        Call EW_ShowLine(EnergyWindow.ALTERNATE, ews.nucName(3), txtEW_Nuc_4, txtEW_Min_A_Nuc_4, txtEW_Max_A_Nuc_4, nucRbVisible(3))

        Call EW_ShowLine(EnergyWindow.PRIMARY, ews.nucName(4), txtEW_Nuc_5, txtEW_Min_Nuc_5, txtEW_Max_Nuc_5, nucRbVisible(4))
        Call EW_ShowLine(EnergyWindow.CUSTOM, ews.nucName(4), txtEW_Nuc_5, txtEW_Min_C_Nuc_5, txtEW_Max_C_Nuc_5, nucRbVisible(4))
        Call EW_ShowLine(EnergyWindow.ALTERNATE, ews.nucName(4), txtEW_Nuc_5, txtEW_Min_A_Nuc_5, txtEW_Max_A_Nuc_5, nucRbVisible(4))

        enableEWs(False)
    End Sub


    ''' <summary>
    ''' Fills one row of one window set. The name box follows the row's visibility. The lower and
    ''' upper bounds are shown only when the row is visible and at least one of them is above 0, so
    ''' a row where both bounds are 0 shows just the name.
    ''' </summary>
    Private Sub EW_ShowLine(ByVal iSet As Long, _
                            ByVal sNuc As String, _
                            ByVal txtEW_Nuc As System.Windows.Forms.TextBox, _
                            ByVal txtEW_Min As System.Windows.Forms.TextBox, _
                            ByVal txtEW_Max As System.Windows.Forms.TextBox, _
                            ByVal nucIsVisible As Boolean)

        Dim indx As Long
        Dim setHasValues As Boolean

        ' The bounds are looked up by the index that ews assigns to the nuclide name, not by the
        ' row position.
        indx = ews.findIndex(sNuc)

        txtEW_Nuc.Text = sNuc
        txtEW_Min.Text = ews.LLD_V(iSet, indx)
        txtEW_Max.Text = ews.HLD_V(iSet, indx)

        setHasValues = ews.LLD_V(iSet, indx) > 0 Or ews.HLD_V(iSet, indx) > 0

        txtEW_Nuc.Visible = nucIsVisible
        txtEW_Min.Visible = nucIsVisible And setHasValues
        txtEW_Max.Visible = nucIsVisible And setHasValues

        ' The bound boxes are always left read-only here.
        txtEW_Min.Enabled = False
        txtEW_Max.Enabled = False
    End Sub

End Class
