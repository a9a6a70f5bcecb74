Imports System.IO
Imports System.Drawing.Printing

Partial Public Class ICAT
    Inherits Form

#Region "Command Button Control"

    ''' <summary>
    ''' The checks run in a fixed order. The first one that fails shows its message and returns, so
    ''' only one problem is reported per click.
    ''' </summary>
    Private Sub cmdCalculateResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculateResults.Click

        'The command actually does three things:
        'First, it checks that the minimum inputs (inhalation input form) have been entered before attempting to calculate the estimated intake.
        'Second, it checks that the information required by the estimated intake required inputs for the model has been entered correctly.  Then, it calls the model.
        '   The model is executed in a separate sub routine because it could be executed automatically in a loop until a condition is met.
        'Third, the results of the calculation are presented.  If the instrument type requires some additional information then 
        '   the patient data is saved is a file.  Then, after the patient data file is saved the user has the option of modifying the patient data before
        '   printing the review summary form.

        'NOTE:  Elapsed time refers to the time from measurement of the counts to when the intake occurred.
        'NOTE:  Measured counts refers to the counts measured with the instrument less the background.
        Dim strTime, strPatientDataFileName As String
        Dim lngTimeElapsed_Days As Long, lngTimeElapsed_Min As Long
        Dim siCol As Integer = 40

        ' These run before any check, so they take effect even when a check below stops the click.
        init_Results()
        params_Write()

        If Not ews.isInstrumentSelected Then
            MessageBox.Show("The instrument must be specified.", Application.ProductName)
            Return
        End If

        If gbTP_AdditionalInfo.Visible Then
            If Not (rbTP_ExtraWide.Checked Or rbTP_StandardWidth.Checked) Then
                MessageBox.Show("The instrument type must be specified.", Application.ProductName)
                Return
            End If
        End If

        If Not ews.isNucSelected Then
            MessageBox.Show("The principal nuclide must be specified.", Application.ProductName)
            Return
        End If

        If Not ews.isSetSelected Then
            MessageBox.Show("The energy window set must be specified.", Application.ProductName)
            Return
        End If

        ' A lung absorption type is required only while the lung choices are visible.
        If rbLung1.Visible = True And Not (rbLung1.Checked Or rbLung2.Checked Or rbLung3.Checked) Then
            MessageBox.Show("The lung aborbtion type must be specified.", Application.ProductName)
            Return
        End If

        If Not (rbInhalation.Checked Or rbIngestion.Checked) Then
            MessageBox.Show("The principal mode of intake (inhalation or ingestion) must be specified.", Application.ProductName)
            Return
        End If

        If Not IsDate(dtScanDate.Text) Then
            MessageBox.Show("The date that counts were measured on must be specified.", Application.ProductName)
            dtScanDate.Select()
            Return
        End If

        ' A time still equal to its initial value counts as not entered.
        If Not IsDate(dtScanTime.Text) Or dtScanTime.Text = timeInitialValue() Then
            MessageBox.Show("The time that counts were measured on must be specified.", Application.ProductName)
            dtScanTime.Select()
            Return
        End If

        If Not IsDate(dtExposureDate.Text) Or dtExposureDate.Text = dateInitialValue() Then
            MessageBox.Show("The date of intake must be specified.", Application.ProductName)
            dtExposureDate.Select()
            Return
        End If

        If Not IsDate(dtExposureTime.Text) Or dtExposureTime.Text = timeInitialValue() Then
            MessageBox.Show("The time of intake must be specified.", Application.ProductName)
            dtExposureTime.Select()
            Return
        End If

        If Not IsNumeric(txtBGroundAnt.Text) Then
            MessageBox.Show("The background count must be specified.", Application.ProductName)
            txtBGroundAnt.Select()
            Return
        End If

        ' A duration is required only while its box is enabled.
        If Not IsNumeric(txtBGroundDurationAnt.Text) And txtBGroundDurationAnt.Enabled Then
            MessageBox.Show("The background count duration must be specified.", Application.ProductName)
            txtBGroundDurationAnt.Select()
            Return
        End If

        If Not IsNumeric(txtCountAnt.Text) Then
            MessageBox.Show("The instrument count must be specified.", Application.ProductName)
            txtCountAnt.Select()
            Return
        End If

        If Not IsNumeric(txtCountDurationAnt.Text) And txtCountDurationAnt.Enabled Then
            MessageBox.Show("The instrument count duration must be specified.", Application.ProductName)
            txtCountDurationAnt.Select()
            Return
        End If

        If txtLastName.Text = "" Then
            MessageBox.Show("The client name must be specified.", Application.ProductName)
            txtLastName.Select()
            Return
        End If

        'The patient age and sex must be selected.
        If Not ages.isSet(cboAge) Then
            MessageBox.Show("The age of the client must be specified.", Application.ProductName)
            cboAge.Select()
            Return
        End If

        ' Sex is required only while its group is enabled.
        If gbSex.Enabled And Not (rbSexFemale.Checked Or rbSexMale.Checked) Then
            MessageBox.Show("The sex of the client must be specified.", Application.ProductName)
            Return
        End If

        ' CInt rounds to the nearest whole day, so 30.4 days passes and 30.6 days fails. A
        ' negative span also passes this check and is caught by the minute checks below.
        lngTimeElapsed_Days = CInt(getElapsedDays())
        If lngTimeElapsed_Days > 30 Then
            MessageBox.Show("Time elapsed from intake to measured is " & lngTimeElapsed_Days & " days.  Elapsed time must be between 1 h and 30 days.", Application.ProductName)
            Return
        End If

        lngTimeElapsed_Min = CInt(getElapsedMins())
        ' Less than one minute means the count was not measured after the intake.
        If lngTimeElapsed_Min < 1 Then
            MessageBox.Show("The measured date/time counts must be after the intake date/time.", Application.ProductName)
            Return
        End If
        ' Together with the check above, this limits the span to between 60 minutes and 30 days.
        ' The days check runs first, so an over-long span is reported in days.
        If lngTimeElapsed_Min < 60 Then
            MessageBox.Show("Time elapsed from intake to measured is " & lngTimeElapsed_Min & " minutes.  Elapsed time must be between 1 h and 30 days.", Application.ProductName)
            Return
        End If

        'Background cpm vs. measured cpm test.
        If getBGround_cpm() > getMeasured_cpm() Then
            MessageBox.Show("Background counts are higher than measured counts.  There is no measureable intake.", Application.ProductName)
            Return
        End If

        '*******************************************************************
        'If user has NOT entered location, position and distance for a TPM-903Otherwise a message is displayed.
        'Location (chest, abdomen thyroid)

        If gbLocation.Enabled Then
            If Not (rbChest.Checked Or rbAbdomen.Checked Or rbThyroid.Checked) Then
                MessageBox.Show("Location must be specified.", Application.ProductName)
                Return
            End If
        End If

        'Position (anterior or posterior)
        If gbPosition.Enabled Then
            If Not (rbAnterior.Checked Or rbPosterior.Checked) Then
                MessageBox.Show("Position must be specified.", Application.ProductName)
                Return
            End If
        End If

        If gbDistance.Enabled Then
            If Not (rbDistance1.Checked Or rbDistance2.Checked Or rbDistance3.Checked Or rbDistance4.Checked Or rbDistanceOther.Checked) Then
                MessageBox.Show(lblDistanceToDetector.Text & " must be sprecified.", Application.ProductName)
                Return
            End If

            ' The Other distance is compared in centimetres against its limits. The message shows
            ' each limit in the units the user chose.
            If rbDistanceOther.Checked Then
                Dim distVal As Single = devDists.minForOther_cm()
                If devDists.getDist_cm(0) < distVal Then
                    MessageBox.Show("Distance for Other must be at least " & devDists.displayCMAsUnits(distVal, cbDistanceOther_Units.Text) & ".", Application.ProductName)
                    Return
                End If
                distVal = devDists.maxForOther_cm()
                If devDists.getDist_cm(0) > distVal Then
                    MessageBox.Show("Distance for Other must be at most " & devDists.displayCMAsUnits(distVal, cbDistanceOther_Units.Text) & ".", Application.ProductName)
                    Return
                End If
            End If

        End If
        '*******************************************************************

        Dim objStreamWriter As StreamWriter

        Try
            'This is for executing for estimated intake.
            objStreamWriter = New StreamWriter(txtFileName_Input, False)

            Dim strInputs As String

            'The parameters "LSNUM7 LOPDS2 LOP2DS LARBDS LPLNVM IARVMD IARVMN IRFIXD LIBDS7"
            'are not currently being used and are set to zero or blank in the The Model.
            'Those parameters are vestigial and not used to calculate estimated intake.  They were used in a bioassay program written in BASIC.

            'Write first two lines into file for executing model

            strInputs = "'LAGE LADULT LMALE LING LPA LWIN LWID LP98'"
            ' Each flag is written as T or F, in the same order as the names in the quoted header
            ' that opens the line.
            strInputs = strInputs & " " & IIf(ages.getAge(cboAge) > 0, "T", "F")
            strInputs = strInputs & " " & IIf(ages.isAdult(cboAge), "T", "F")
            strInputs = strInputs & " " & IIf(isMale(), "T", "F")
            strInputs = strInputs & " " & IIf(rbIngestion.Checked, "T", "F")
            strInputs = strInputs & " " & IIf(rbPosterior.Checked, "T", "F")
            strInputs = strInputs & " " & IIf(rbEW_C.Checked, "T", "F")
            strInputs = strInputs & " " & IIf(rbTP_ExtraWide.Checked, "T", "F")
            ' LP98 is T only when the selected device is the TPM-903B and window A is checked.
            strInputs = strInputs & " " & IIf(devs.getName = "TPM-903B" And rbEW_A.Checked, "T", "F")

            objStreamWriter.WriteLine(strInputs)   ' Writes a line of text.

            strInputs = "'AGP WGT TLAPS BKG CPM DIST'"
            ' The "0.####E+00" format keeps up to four decimals in scientific form. For example,
            ' 35 becomes "3.5E+01" and 0.00125 becomes "1.25E-03".
            strInputs = strInputs & " " & ages.getAge(cboAge).ToString("0.####E+00")
            strInputs = strInputs & " " & weights.getWeight_Kgs.ToString("0.####E+00")
            strInputs = strInputs & " " & getElapsedDays.ToString("0.####E+00")
            strInputs = strInputs & " " & getBGround_cpm.ToString("0.####E+00")
            strInputs = strInputs & " " & getMeasured_cpm.ToString("0.####E+00")
            strInputs = strInputs & " " & getDist_cm.ToString("0.####E+00")

            objStreamWriter.WriteLine(strInputs)   ' Writes a line of text.

            strInputs = "'Date and time of intake [mm dd yy hh mn [A or P]]'"
            ' Converts to the 12-hour form the model reads. For example, 00:05 becomes "12 5 A",
            ' 12:30 becomes "12 30 P" and 14:07 becomes "2 7 P". Minutes are not zero-padded.
            Dim timeIntake As DateTime = CDate(dtExposureDate.Text & " " & dtExposureTime.Text)
            Select Case timeIntake.Hour
                Case 0
                    strTime = "12" & " " & CStr(timeIntake.Minute) & " A"
                Case Is < 12
                    strTime = CStr(timeIntake.Hour) & " " & CStr(timeIntake.Minute) & " A"
                Case 12
                    strTime = CStr(timeIntake.Hour) & " " & CStr(timeIntake.Minute) & " P"
                Case Else
                    strTime = CStr(timeIntake.Hour - 12) & " " & CStr(timeIntake.Minute) & " P"
            End Select
            strInputs = strInputs & " " & CStr(timeIntake.Month) & " " & CStr(timeIntake.Day) & " " & CStr(timeIntake.Year) & " " & strTime

            objStreamWriter.WriteLine(strInputs)   ' Writes a line of text.

            'Instrument (device)
            strInputs = "'NST IPS INUC TYPE'"
            ' The fields follow the header order NST IPS INUC TYPE. The count type code is 2 for
            ' chest, 3 for thyroid and 1 otherwise, including abdomen.
            strInputs = strInputs & " " & devs.getIFNum(ews.getCurrentInstrument)

            'Type of Count.
            strInputs = strInputs & " " & IIf(rbChest.Checked, 2, IIf(rbThyroid.Checked, 3, 1))
            strInputs = strInputs & " " & nucs.getIFNum(ews.getCurrentNuclide)

            ' For ingestion, "G" takes the place of the lung absorption type.
            strInputs = strInputs & " " & IIf(rbIngestion.Checked = True, "G", getLungType())
            objStreamWriter.WriteLine(strInputs)   ' Writes a line of text.

            'Window(s)
            strInputs = "'WINDOW'"
            strInputs = strInputs & " " & ews.LLD_V(EnergyWindow.I_NOT_SET, EnergyWindow.I_NOT_SET)
            strInputs = strInputs & " " & ews.HLD_V(EnergyWindow.I_NOT_SET, EnergyWindow.I_NOT_SET)
            objStreamWriter.WriteLine(strInputs)   ' Writes a line of text.

            'Close the writer.
            objStreamWriter.Close()

        Catch Exp As Exception
            ' A failure while writing the model input shows this message and then ends the whole
            ' application, not just this click.
            MessageBox.Show(Exp.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try

        'we delete the results file so that we can find out whether the results were calculated - the expected file does not exist
        If Len(Dir(txtFileName_Results)) > 0 Then Kill(txtFileName_Results)


        'Execute the appropriate model to calculate the estimated intake.
        Try
            Dim modelStart As New ProcessStartInfo
            Dim modelProcess As Process

            'Run the calculation in a hidden window.  
            modelStart.FileName = path.CommonData() & txtFileName_Model
            modelStart.Arguments = path.LocalData_Short() & ", " & path.CommonData_Short()   'MUST BE LocalData, CommonData (in this order)
            modelStart.WindowStyle = ProcessWindowStyle.Hidden


            modelProcess = System.Diagnostics.Process.Start(modelStart)
            ' The model gets at most 3 seconds (3000 ms) to finish and is killed if still running.
            ' A killed run normally leaves no results file, which the check below reports as no
            ' output.
            modelProcess.WaitForExit(MODEL_TMO * 1000)

            If Not modelProcess.HasExited Then
                modelProcess.Kill()
            End If

        Catch
            'something went wrong executing the calculation
            MessageBox.Show("The model failed to execute.  No results are available.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' The results file was deleted before the model ran, so its presence here means this run
        ' wrote it, not an earlier one.
        If Len(Dir(txtFileName_Results)) = 0 Then
            MessageBox.Show("The model failed to produce an output.  No results are available.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Open results file and read results
        Dim reader As StreamReader = Nothing
        Dim inputLine As String
        Dim outputLine() As String = {}

        Try
            reader = New StreamReader(txtFileName_Results)

            ' Each results line must have at least three comma-separated fields. Field 2 goes to
            ' index 0 and field 1 to index 1. A short or missing line throws; the message is shown,
            ' the file is closed, and no results are shown or saved.
            inputLine = reader.ReadLine()             '1st line: intake
            outputLine = Split(inputLine, ",")
            Results_Intake(0) = outputLine(2)
            Results_Intake(1) = outputLine(1)

            inputLine = reader.ReadLine()             '2nd line: CED-now
            outputLine = Split(inputLine, ",")
            Results_CED_Now(0) = outputLine(2)
            Results_CED_Now(1) = outputLine(1)

            inputLine = reader.ReadLine()             '3rd line: CED-committed
            outputLine = Split(inputLine, ",")
            Results_CED_Lifetime(0) = outputLine(2)
            Results_CED_Lifetime(1) = outputLine(1)
            reader.Close()
        Catch se As Exception
            MessageBox.Show(se.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If reader IsNot Nothing Then reader.Close()
            Exit Sub
        End Try

        'If the result is negative then it is replaced with zero.
        If Strings.Left(Trim(Results_Intake(0)), 1) = "-" Then
            Results_Intake(0) = "0"
        End If
        If Strings.Left(Trim(Results_Intake(1)), 1) = "-" Then
            Results_Intake(1) = "0"
        End If
        If Strings.Left(Trim(Results_CED_Now(0)), 1) = "-" Then
            Results_CED_Now(0) = "0"
        End If
        If Strings.Left(Trim(Results_CED_Now(1)), 1) = "-" Then
            Results_CED_Now(1) = "0"
        End If
        If Strings.Left(Trim(Results_CED_Lifetime(0)), 1) = "-" Then
            Results_CED_Lifetime(0) = "0"
        End If
        If Strings.Left(Trim(Results_CED_Lifetime(1)), 1) = "-" Then
            Results_CED_Lifetime(1) = "0"
        End If

        'Display the results.
        displayResults()

        '*******************
        ' We are displaying the results, as a next step we are saving the results.
        '**************************************************************************
        Dim strPath As String
        ' Report names take the form Last_First_yyMMdd_N.TXT. N starts at one more than the number
        ' of files already matching that prefix, and goes up past any N already in use.
        strPatientDataFileName = Trim(txtLastName.Text) & "_" & Trim(txtFirstName.Text) & "_" & Now.ToString("yyMMdd") & "_"

        'If file exists (ie yymmdd_*) then increment * and use as file name.
        Dim intFileCnt As Integer
        Dim aryFiles() As String
        Try
            ' If the patient data folder can't be listed, the results stay on screen but no report
            ' is saved and Print stays disabled.
            aryFiles = Directory.GetFiles(path.PatientData(), strPatientDataFileName & "*.TXT")
            intFileCnt = aryFiles.Length
            Do
                intFileCnt += 1
                strPath = path.PatientData() & strPatientDataFileName & intFileCnt.ToString & ".TXT"
            Loop While File.Exists(strPath)
        Catch exp As Exception
            MessageBox.Show(exp.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Try
            objStreamWriter = New StreamWriter(strPath, False)

            'Print version number
            objStreamWriter.WriteLine("ICAT - " & vers.getVersion)
            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine(" ")

            objStreamWriter.WriteLine(fline("Client name (last, first):", siCol, Trim(txtLastName.Text) & ", " & Trim(txtFirstName.Text)))
            objStreamWriter.WriteLine(" ")
            'Age.
            objStreamWriter.WriteLine(fline("Age:", siCol, ages.formatAge(cboAge)))
            objStreamWriter.WriteLine(" ")

            printRb(objStreamWriter, "Sex:", siCol, New System.Windows.Forms.RadioButton() {rbSexMale, rbSexFemale})

            'Weight.
            If Not txtWeight.Text = "" Then
                objStreamWriter.WriteLine(fline("Weight:", siCol, (txtWeight.Text & " " & IIf(rbWeightKgs.Checked, "kgs", "lbs"))))
                objStreamWriter.WriteLine(" ")
            End If
            'dropping a line
            objStreamWriter.WriteLine(" ")

            'Date/time of count.
            objStreamWriter.WriteLine(fline("Counts measured on: ", siCol, dtScanDate.Text & " " & dtScanTime.Text))
            objStreamWriter.WriteLine(" ")

            'Backgound
            objStreamWriter.WriteLine(fline("Backgound:", siCol, txtBGroundAnt.Text & " " & cboBGroundUnits.Text))
            If txtBGroundDurationAnt.Enabled Then
                objStreamWriter.WriteLine(fline("Backgound count duration:", siCol, txtBGroundDurationAnt.Text & " min"))
            End If
            objStreamWriter.WriteLine(" ")

            'Client
            objStreamWriter.WriteLine(fline("Client:", siCol, txtCountAnt.Text & " " & cboCountUnits.Text))
            If txtCountDurationAnt.Enabled Then
                objStreamWriter.WriteLine(fline("Scan count duration:", siCol, txtCountDurationAnt.Text & " min"))
            End If
            objStreamWriter.WriteLine(" ")

            'Date/time of intake.
            objStreamWriter.WriteLine(fline("Date/time of intake: ", siCol, dtExposureDate.Text & " " & dtExposureTime.Text))
            objStreamWriter.WriteLine(" ")

            printRb(objStreamWriter, "Principal mode of intake:", siCol, New System.Windows.Forms.RadioButton() {rbInhalation, rbIngestion})
            objStreamWriter.WriteLine(" ")

            objStreamWriter.WriteLine(fline("Principal radionuclide:", siCol, ews.getCurrentNuclide()))

            If rbInhalation.Checked Then
                objStreamWriter.WriteLine(" ")
                printRb(objStreamWriter, "Lung absorption type:", siCol, New System.Windows.Forms.RadioButton() {rbLung1, rbLung2, rbLung3})
            End If

            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine(" ")

            objStreamWriter.WriteLine(fline("Calculated intake:", siCol, txtResults_Intake.Text & " " & lblResults_Intake_Units.Text))
            objStreamWriter.WriteLine(" ")

            'If the intake happened more than 30 days ago then the cummulative effective is not calculated.
            If getElapsedDaysFromExposure() <= 30 Then
                objStreamWriter.WriteLine(fline("Cumulative effective dose:", siCol, txtResults_CED_Now.Text & " " & lblResults_CED_Now_Units.Text))
                objStreamWriter.WriteLine("   (to present time)")
            Else
                objStreamWriter.WriteLine("Cumulative effective dose not calculated; more than 30 days has elapsed since intake")
            End If
            objStreamWriter.WriteLine(" ")

            objStreamWriter.WriteLine(fline("Committed effective dose:", siCol, txtResults_CED_Lifetime.Text & " " & lblResults_CED_Lifetime_Units.Text))
            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine(" ")

            objStreamWriter.WriteLine(fline("Instrument:", siCol, cmboInstrument.Text))

            If gbTP_AdditionalInfo.Visible Then
                printRb(objStreamWriter, "", siCol, New System.Windows.Forms.RadioButton() {rbTP_StandardWidth, rbTP_ExtraWide})
            End If
            objStreamWriter.WriteLine(" ")

            printRb(objStreamWriter, "Location:", siCol, New System.Windows.Forms.RadioButton() {rbChest, rbAbdomen, rbThyroid})

            ' The anterior/posterior choice is left out of the report for the TPM-903B.
            If cmboInstrument.Text <> "TPM-903B" Then
                printRb(objStreamWriter, "Position:", siCol, New System.Windows.Forms.RadioButton() {rbAnterior, rbPosterior})
            End If

            printRb(objStreamWriter, "Distance:", siCol, New System.Windows.Forms.RadioButton() {rbDistance1, rbDistance2, rbDistance3, rbDistance4, rbDistanceOther})

            If rbDistanceOther.Checked Then
                objStreamWriter.WriteLine(fline("", siCol, txtDistanceOther.Text & " " & cbDistanceOther_Units.Text))
            End If

            'print notes, wrapped at 63 characters per line
            If Not txtNotes.Text = "" Then
                objStreamWriter.WriteLine(" ")
                objStreamWriter.WriteLine("NOTES:")

                ' Splitting stops at 20 pieces, and the 20th piece keeps all the remaining text,
                ' including any further line feeds.
                Dim aryStringsJ() As String = Split(txtNotes.Text, vbLf, 20)

                Dim j As Long
                Dim k As Long
                Dim strTemp As String

                For j = 0 To aryStringsJ.Length - 1

                    ' Each note line is printed in 63-character pieces, starting at characters 1,
                    ' 64, 127 and so on. For example, a 130-character line prints as 63, 63 and 4
                    ' characters. The last piece starts at 4096, so anything past character 4158
                    ' is not printed, and an empty line prints nothing.
                    For k = 1 To 4096 Step 63
                        strTemp = Mid(aryStringsJ(j), k, 63)
                        If Len(strTemp) = 0 Then Exit For
                        objStreamWriter.WriteLine("        " & strTemp)
                    Next

                Next

            End If

            objStreamWriter.WriteLine(" ")
            objStreamWriter.WriteLine("Report generated on: " & CStr(Now))

            'Close the file.
            objStreamWriter.Close()

            'Allows the print command button to be pushed after values are saved.
            strFileName = strPath
            ' Print becomes available only after a report file has been written, and it prints the
            ' file named in strFileName.
            cmdPrint.Enabled = True

        Catch Esx As Exception
            MessageBox.Show(Esx.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the text of the first checked button in the array. If none is checked, nothing is
    ''' written, not even the label.
    ''' </summary>
    Private Sub printRb(ByVal sw As StreamWriter, ByVal lbl As String, ByVal icol As Short, ByVal rbs As RadioButton())
        ' rather than having to re-code this over and over again, write a subroutine to do it
        Dim strRbVal As String

        strRbVal = ""

        For Each rb As RadioButton In rbs
            If rb.Checked Then
                strRbVal = rb.Text
                Exit For
            End If
        Next

        If Not strRbVal = "" Then sw.WriteLine(fline(lbl, icol, strRbVal))
    End Sub

    ''' <summary>
    ''' Pads the label with spaces and cuts it to iCol - 1 characters, so the trimmed value always
    ''' starts at column iCol. With iCol = 40, a 45-character label loses its last 6 characters. The
    ''' whole line is capped at 120 characters.
    ''' </summary>
    Private Function fline(ByVal s1 As String, ByVal iCol As Integer, ByVal s2 As String) As String
        Dim strTemp As String

        strTemp = s1 & Space(80)
        strTemp = Mid(strTemp, 1, iCol - 1) & Trim(s2)
        fline = Strings.Left(strTemp, 120)
    End Function
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim objPrintDocument As New PrintDocument
        objPrintDocument.DocumentName = strFileName

        PrintDialog1.AllowPrintToFile = False
        PrintDialog1.AllowSelection = False
        PrintDialog1.AllowSomePages = False
        PrintDialog1.Document = objPrintDocument

        If PrintDialog1.ShowDialog = DialogResult.OK Then
            ' The stream has to be open before Print, because the page handler reads from it.
            ' Print returns only after printing, so closing the stream right after it is in order.
            objStreamToPrint = New StreamReader(strFileName)
            ' A fixed-width font keeps the columns laid out by fline aligned on paper.
            objPrintFont = New Font("Courier New", 10, FontStyle.Bold)
            ' A new PrintDocument is created on every click, so this handler is attached once per
            ' document.
            AddHandler objPrintDocument.PrintPage, AddressOf objPrintDocument_PrintPage
            objPrintDocument.PrinterSettings = PrintDialog1.PrinterSettings
            Try
                objPrintDocument.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            objStreamToPrint.Close()
            objStreamToPrint = Nothing
        End If
    End Sub
#End Region
End Class
