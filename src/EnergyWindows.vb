''' <summary>
''' Energy windows for one instrument. ews(i) must belong to the nuclide whose Nuclides index is i,
''' because lookups go by that index and not by name. The file rows must therefore follow the
''' Nuclides order.
''' </summary>
Public Class EnergyWindows
    ' Holds the entire energy windows for ICAT user.

    ' Hold prepared device ranges.
    Dim ews As New List(Of EnergyWindow)
    Private currentSet As Long
    Private currentNuc As Long
    Private currentInstrument As String
    Private headerLine1 As String
    Private headerLine2 As String
    Private units As String, decPlaces As Long
    Private path As Paths
    Private nucs As New Nuclides
    Public Const I_NOT_SET As Short = -1    ' initial state of an array index
    Public Const S_NOT_SET As String = ""   ' initial state of a string value associated with a value whose default state is "not set"

    ''' <summary>
    ''' Any exception from init is discarded, so the object can be left without windows loaded.
    ''' </summary>
    Public Sub New(ByVal p As Paths)

        Try
            ' Init is used in other routines, so set the path here.
            path = p
            init()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' When a device is given, EW_Read clears and rebuilds ews, so the per-entry reset above only
    ''' matters when no device is given.
    ''' </summary>
    Public Sub init(Optional ByVal dev As Device = Nothing)
        ' Reinitialize and load up new energy windows.

        currentSet = EnergyWindow.PRIMARY
        currentNuc = EnergyWindow.I_NOT_SET

        For Each ew As EnergyWindow In ews
            ew.init()
        Next

        If dev Is Nothing Then
            currentInstrument = S_NOT_SET
        Else
            currentInstrument = dev.name
            ' Read the instrument's energy windows.
            EW_Read(dev, False)
        End If

    End Sub

#Region " Select a Set "
    ' Choose the Primary, Custom, or Alternate energy window set to be accessed.

    Public Sub usePrimary()
        currentSet = EnergyWindow.PRIMARY
    End Sub

    Public Sub useCustom()
        currentSet = EnergyWindow.CUSTOM
    End Sub

    Public Sub useAlternate()
        currentSet = EnergyWindow.ALTERNATE
    End Sub

    Public Function isPrimary() As Boolean
        Return currentSet = EnergyWindow.PRIMARY
    End Function

    Public Function isCustom() As Boolean
        Return currentSet = EnergyWindow.CUSTOM
    End Function

    Public Function isAlternate() As Boolean
        ' Return true if the current set is the alternate set.

        Return currentSet = EnergyWindow.ALTERNATE

    End Function

    Public Function usesCustom() As Boolean
        Return usesSet(EnergyWindow.CUSTOM)
    End Function

    Public Function usesAlternate() As Boolean
        Return usesSet(EnergyWindow.ALTERNATE)
    End Function

    ''' <summary>
    ''' A set counts as used if any nuclide has LLD &lt; HLD in it. Pairs of 0/0 or -1/-1 do not
    ''' count.
    ''' </summary>
    Private Function usesSet(ByVal iSet As Long) As Boolean
        ' Return true if the instrument is set and has the given set selected.
        ' Checking ranges, because a custom set may not have been set,
        ' but may be different from the primary set.

        Dim bReturn As Boolean = False
        If isInstrumentSelected() Then
            For Each ew As EnergyWindow In ews
                If ew.LLD_V(iSet) < ew.HLD_V(iSet) Then
                    bReturn = True
                    Exit For
                End If
            Next
        End If

        Return bReturn

    End Function

    Public Function isSetSelected() As Boolean
        Return Not currentSet = EnergyWindows.I_NOT_SET
    End Function

#End Region

#Region " Nuclides "
    Public Sub useNuc(ByVal sNuc As String)
        'Select the given nuclide by its index in the enumeration.
        currentNuc = findIndex(sNuc)
    End Sub

    Public Function isNucSelected() As Boolean
        Return Not currentNuc = EnergyWindows.I_NOT_SET
    End Function
#End Region

#Region " Instruments "
    Public Function isInstrumentSelected() As Boolean
        ' Note: This returns nothing about the validity of the instrument,
        '       just that one has been selected.
        Return Not currentInstrument = S_NOT_SET
    End Function

#End Region

#Region " Get Energy Windows for the Selected Instrument "

    ''' <summary>
    ''' -1 for either argument means "use the current selection". The result is -1 if the set or
    ''' nuclide is unresolved or the index falls outside ews, so this -1 cannot be told apart from a
    ''' stored "not set".
    ''' </summary>
    Public Function LLD_V(Optional ByVal iSet As Long = EnergyWindow.I_NOT_SET, Optional ByVal iNuc As Long = EnergyWindow.I_NOT_SET) As Double
        Dim useSet As Long = IIf(iSet = EnergyWindow.I_NOT_SET, currentSet, iSet)
        Dim useNuc As Long = IIf(iNuc = EnergyWindow.I_NOT_SET, currentNuc, iNuc)
        LLD_V = -1
        If Not useSet = EnergyWindow.I_NOT_SET And Not useNuc = EnergyWindow.I_NOT_SET Then
            Try
                LLD_V = ews(useNuc).LLD_V(useSet)
            Catch ex As Exception
                LLD_V = -1
            End Try
        End If
    End Function

    Public Function HLD_V(Optional ByVal iSet As Long = EnergyWindow.I_NOT_SET, Optional ByVal iNuc As Long = EnergyWindow.I_NOT_SET) As Double
        Dim useSet As Long = IIf(iSet = EnergyWindow.I_NOT_SET, currentSet, iSet)
        Dim useNuc As Long = IIf(iNuc = EnergyWindow.I_NOT_SET, currentNuc, iNuc)
        HLD_V = -1
        If Not useSet = EnergyWindow.I_NOT_SET And Not useNuc = EnergyWindow.I_NOT_SET Then
            Try
                HLD_V = ews(useNuc).HLD_V(useSet)
            Catch ex As Exception
                HLD_V = -1
            End Try
        End If
    End Function

#End Region

#Region " Set Energy Windows "

    ''' <summary>
    ''' Does nothing unless an instrument is selected and the name resolves. A non-numeric entry
    ''' throws during conversion here and is silently ignored, so the caller gets no feedback.
    ''' </summary>
    Public Sub setV(ByVal nuc As String, ByVal iSet As Long, ByVal vMin As String, ByVal vMax As String)

        ' This Population Procedure changes the energy window for the specified isotope.

        Dim iNuc As Long = findIndex(nuc)
        If isInstrumentSelected() And Not iNuc = EnergyWindow.I_NOT_SET Then
            Try
                ' The Doubles are converted back to strings for EnergyWindow.setV, which prefixes
                ' "0" again. For example, "7.5" becomes 7.5, then "7.5", then "07.5".
                ews(iNuc).setV(iSet, CDbl("0" & vMin), CDbl("0" & vMax))
            Catch ex As Exception
                ' Nothing to do so ignore all errors.
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unlike setV, the text gets no "0" prefix, so empty text is reported as not a valid number.
    ''' Only the range bounds are checked, and an unset bound (-1) is skipped.
    ''' </summary>
    Public Function validateV(ByVal nuc As String, ByVal iSet As Long, ByVal txt As String) As String
        ' If the value is invalid, return the error message, otherwise return "".

        Dim sMsg As String = ""
        Dim iNuc As Short = findIndex(nuc)

        ' See if the value is a number.
        Try
            Dim v As Double = CDbl(txt)

            ' See if the value is between the min and max.
            Dim LLD_V_Current As Double = LLD_V(EnergyWindow.RANGE, iNuc)
            Dim HLD_V_Current As Double = HLD_V(EnergyWindow.RANGE, iNuc)
            If v < LLD_V_Current And Not LLD_V_Current = -1 Then
                sMsg = "Less than minimum allowable: " & LLD_V_Current & "."
            ElseIf v > HLD_V_Current And Not HLD_V_Current = -1 Then
                sMsg = "More than the maximum allowable: " & HLD_V_Current & "."
            End If

        Catch ex As Exception

            ' Not a number.
            sMsg = "Not a valid number."

        End Try

        Return sMsg

    End Function

#End Region

#Region " Get Information from the Currently Selected Nuclide "

    Public Function getCurrentInstrument() As String
        ' Return the current string value of the current instrument or the value unset,

        If isInstrumentSelected() Then
            getCurrentInstrument = currentInstrument
        Else
            getCurrentInstrument = S_NOT_SET
        End If

    End Function

    Public Function getCurrentNuclide() As String
        If isNucSelected() Then
            getCurrentNuclide = nucs.getNucName(currentNuc)
        Else
            getCurrentNuclide = S_NOT_SET
        End If
    End Function


    Public Function getUnits() As String
        If isInstrumentSelected() Then
            getUnits = units
        Else
            getUnits = S_NOT_SET
        End If
    End Function

    ''' <summary>
    ''' Returns a String, so the unset value comes back as "-1".
    ''' </summary>
    Public Function getDecimalPlaces() As String
        If isInstrumentSelected() Then
            getDecimalPlaces = decPlaces
        Else
            getDecimalPlaces = I_NOT_SET
        End If
    End Function

    Public Function getESet() As String
        ' Return the current string value of the current set.
        getESet = EnergyWindow.getSetName(currentSet)
    End Function

    Public Function getISet(ByVal sSet As String) As Long
        ' Return the index value of the given string value.
        getISet = EnergyWindow.getSetIndex(sSet)
    End Function

    ''' <summary>
    ''' Counts nuclides whose current set passes EnergyWindow.isSet.
    ''' </summary>
    Public Function countEntries() As Long
        ' Return the number of entries that have set values in the current account set.
        Dim ct As Long = 0
        For Each ew As EnergyWindow In ews
            If ew.isSet(currentSet) Then ct += 1
        Next
        Return ct
    End Function

    Public Function nucName(ByVal indx As Long) As String
        nucName = nucs.getNucName(indx)
    End Function

    Public Function findIndex(ByVal nuc As String) As Short
        findIndex = nucs.findIndex(nuc)
    End Function

#End Region

#Region " Load / Save "

    ''' <summary>
    ''' Exceptions from the device are discarded. EW_Read shows its own read errors and keeps the rows
    ''' read before them.
    ''' </summary>
    Public Sub loadEnergyWindows(ByVal dev As Device, Optional ByVal loadOriginal As Boolean = False)

        Try
            currentInstrument = dev.name
            ' Read the instrument's energy windows.
            EW_Read(dev, loadOriginal)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub saveEnergyWindows()

        EW_WriteCurrent()

    End Sub

#End Region

#Region " File for Each Instrument "

    ' Managing Energy Window Text File I/O for ICAT
    ' The format for each line of the Energy Windows file will consist of:
    ' String = "Nuc", EW primary_LLD, EW primary_HLD, EW custom_LLD, EW custom_HLD, EW Alternate_LLD, EW Alternate_HLD
    ' Tabs, characters, blank lines, anything should be avoided in the energy window text.

    Private Sub EW_Read(ByVal dev As Device, ByVal loadOriginal As Boolean)
        ' Read the Energy Windows associated with the current instrument.

        ' Get the requested file and existence flag.
        Dim f As String
        ' loadOriginal reads the CommonData copy. Saves always go to LocalData.
        f = EW_File(dev.name, loadOriginal)

        ' Read file and populate energy window array.
        Dim iEW As Long         ' index to the array of energy window values
        ' ews is emptied before the file is opened, and iEW tracks ews.Count as rows are added.
        ews.Clear()
        iEW = 0

        Try

            ' Open the file reader.
            Using parser As New FileIO.TextFieldParser(f)

                parser.TextFieldType = FileIO.FieldType.Delimited
                parser.SetDelimiters(",")

                ' Read the headers (should be at most 3 lines but there could be more)
                Dim currentRow As String()

                ' Only the first field of each header line is kept and written back on save.
                currentRow = parser.ReadFields
                headerLine1 = currentRow(0)

                ' Read in the units
                currentRow = parser.ReadFields
                units = currentRow(0)
                ' CInt throws if the second field of the units line is not numeric. The Catch below
                ' shows the error.
                decPlaces = CInt(currentRow(1))

                ' Read the headers
                currentRow = parser.ReadFields
                headerLine2 = currentRow(0)


                ' Loop through each row.
                While Not parser.EndOfData

                    ' Read in each nuclide's line and parse it into an array that is easy to work with.
                    ' Note this routine checks for a TextFieldParser format error and exception.
                    currentRow = parser.ReadFields

                    ' Add an energy window.
                    ews.Add(New EnergyWindow)

                    ' A row that does not have exactly nine fields keeps its place as an empty
                    ' entry, so later rows keep the index of their nuclide.
                    If currentRow.Length = 9 Then
                        ' Storing nuclide values separately now. 
                        ' Too many variables otherwise to track.

                        ' Load in the line as a new entry in the energy window.
                        ews(iEW).newEntry(currentRow)
                    End If

                    ' Repeat for each line in the energy windows file.
                    iEW += 1
                End While

            End Using


        Catch ex As Exception
            ' A read error is shown and the program goes on; Restore Original can bring the file back.
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub EW_WriteCurrent()
        ' Write the current energy windows out to the energy window file.

        ' Open the file.
        Dim f As String, q As String = """"
        Dim bCanSave As Boolean

        ' Check to make sure that the ranges are all good.
        bCanSave = EW_CheckCurrent()
        ' If any set fails validation, nothing is written and the existing file is kept.
        If Not bCanSave Then Exit Sub

        ' No useOriginal argument is passed, so saving always writes the LocalData copy.
        f = EW_File(getCurrentInstrument)

        Try

            ' Create the File.
            Using sw As New IO.StreamWriter(f)

                ' Write header line 1
                sw.Write(headerLine1 & vbCrLf)
                ' Units are quoted so a comma inside them stays in one field when read back.
                sw.Write(q & units & q & ", " & decPlaces.ToString & vbCrLf)
                ' Write Header line
                sw.Write(headerLine2 & vbCrLf)

                ' Now go through each isotope setting in the energy window to save it.
                For Each ew As EnergyWindow In ews
                    ' Write out each energy window entry.
                    sw.Write(ew.formatEntry() & vbCrLf)
                Next ' Next Isotope in Energy Window.
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            End

        End Try

    End Sub


    ''' <summary>
    ''' Shows one message per failing nuclide and keeps checking the rest. The message also appears
    ''' when a nuclide's range is unset, because checkRangeForSet fails in that case too.
    ''' </summary>
    Private Function EW_CheckCurrent() As Boolean

        ' Only checks non-range energy windows, focuses on LLD > HLD
        ' and also values above 0 but less than 0.00001

        ' If invalid, returns false.
        Dim chkValid As Boolean
        Dim EW_Pass As Boolean = True

        For Each ew As EnergyWindow In ews

            chkValid = ew.checkAll

            If Not chkValid Then
                MessageBox.Show("An energy window minimum is greater than its specified maximum for nuclide: " & ew.nuc & ".", System.Windows.Forms.Application.ProductName)
                EW_Pass = False
            End If
        Next

        Return EW_Pass

    End Function

    ''' <summary>
    ''' "EWs\" is appended directly, so both data folders must end with a path separator.
    ''' </summary>
    Private Function EW_File(ByVal instr As String, Optional ByVal useOriginal As Boolean = False) As String
        ' Return the path for a given instrument. The Instrument name should not have invalid characters.

        EW_File = IIf(useOriginal, path.CommonData, path.LocalData) _
                & "EWs\" _
                & instr _
                & ".DAT"

    End Function

#End Region

End Class
