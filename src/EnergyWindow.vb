''' <summary>
''' Stores one nuclide's energy windows: slot 0 is the allowed range and slots 1 to 3 are the
''' Primary, Custom and Alternate sets.
''' </summary>
Public Class EnergyWindow

    ' This code is meant to be reused by more than just ICAT. Hence the namespace.

    ' EnergyWindow is a class for storing analysis energy windows for detector count calculations.

#Region "EnergyWindow Declarations"

    ''' <summary>
    ''' VB array bounds are upper bounds, so each limit array holds MAX_SET_INDEX + 1 = 4 slots,
    ''' indexed 0 to 3.
    ''' </summary>
    Friend Const MAX_SET_INDEX As Short = 3     ' note: array index starts at 0

    Friend Const RANGE As Short = 0             ' index values
    Friend Const PRIMARY As Short = 1
    Friend Const CUSTOM As Short = 2
    Friend Const ALTERNATE As Short = 3

    Friend Const S_PRIMARY As String = "Primary"   ' string values, matching file and user interface names
    Friend Const S_CUSTOM As String = "Custom"
    Friend Const S_ALTERNATE As String = "Alternate"

    Public Const I_NOT_SET As Short = -1    ' initial state of an array index
    Public Const S_NOT_SET As String = ""   ' initial state of a string value associated with a value whose default state is "not set"

    ' Variables
    Friend nuc As String
    ''' <summary>
    ''' -1 in a slot marks it as not set. A new instance that has not been through init holds 0 in
    ''' every slot.
    ''' </summary>
    Friend LLD_V(MAX_SET_INDEX) As Double
    Friend HLD_V(MAX_SET_INDEX) As Double

    Private nucs As New Nuclides
#End Region

#Region " Initialize "
    ' Create an energy window slot for each nuclide.

    Friend Sub init()

        ' Initialize for all nuclides.

        Dim iSet As Long

        ' Resets all four slots, including the range, to "not set".
        For iSet = 0 To MAX_SET_INDEX
            nuc = S_NOT_SET
            LLD_V(iSet) = -1    '-1 means it is not set
            HLD_V(iSet) = -1    '-1 means it is not set
        Next iSet

    End Sub

#End Region

#Region " Determine if an Energy Window Set has been set "

    Friend Function isSet(ByVal iSet As Long) As Boolean

        ' VB's And does not short-circuit, so all three tests run. A set counts as set only if the
        ' nuclide name is non-empty and neither limit is -1.
        isSet = Not nuc = S_NOT_SET _
                And Not LLD_V(iSet) = -1 _
                And Not HLD_V(iSet) = -1

    End Function

#End Region

#Region " Get Set Limits "

    Friend Function getMin(ByVal useSet As Long) As Double
        getMin = LLD_V(useSet)
    End Function

    Friend Function getMax(ByVal useSet As Long) As Double
        getMax = HLD_V(useSet)
    End Function

#End Region

#Region "Set Account Values "

    ''' <summary>
    ''' If the range is unset (-1), nothing is stored, False is returned and no message is shown. A
    ''' pair with both limits below 0.00001 is always accepted, which clears the set.
    ''' </summary>
    Public Function setV(ByVal useSet As Long, ByVal sMin As String, ByVal sMax As String) As Boolean
        ' This Population Procedure changes the energy window for the specified isotope.

        ' This procedure returns true if the energy window was changed.

        ' Set default return value.
        setV = False
        Dim LLD_V_current As Double, HLD_V_current As Double

        Try
            ' The "0" prefix turns an empty entry into 0: "" becomes "0" = 0, and "12.5" becomes
            ' "012.5" = 12.5. A leading minus sign gives "0-5", which does not convert, so the
            ' Catch below handles it.
            LLD_V_current = CDbl("0" & sMin)
            HLD_V_current = CDbl("0" & sMax)


            ' Do not allow setting the values if the Range are not set
            ' and if the current values are not within the limits in the range.
            If Not LLD_V(RANGE) = -1 Then
                'LLD_V_current can be 0 and HLD_V_current can be 0, that is ok, just set to zero
                'but both cannot be 0.
                If (LLD_V_current < 0.00001 And HLD_V_current < 0.00001) Or _
                  (LLD_V_current >= LLD_V(RANGE) And HLD_V_current <= HLD_V(RANGE)) Then
                    ' Only the range bounds are tested here, not LLD against HLD. Ordering is
                    ' checked by checkRangeForSet before saving.
                    LLD_V(useSet) = LLD_V_current
                    HLD_V(useSet) = HLD_V_current
                    setV = True
                Else
                    MessageBox.Show("The energy window values are not within their allowable range: " & LLD_V(RANGE) & " to " & HLD_V(RANGE) & ".", System.Windows.Forms.Application.ProductName)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("An energy window entry is not a valid number.", System.Windows.Forms.Application.ProductName)
        End Try

    End Function

#End Region

#Region " Energy Window Check/Adjust "

    ''' <summary>
    ''' VB's And does not short-circuit, so all three sets are checked even after one fails.
    ''' </summary>
    Public Function checkAll() As Boolean
        ' Only checks non-range energy windows, focuses on LLD > HLD
        ' and also values above 0 but less than 0.00001

        ' If invalid, returns false.

        Dim bEWOK As Boolean = True

        Dim iSet As Long    ' index to sets
        For iSet = 1 To MAX_SET_INDEX
            bEWOK = bEWOK And checkRangeForSet(iSet)
        Next iSet

        Return bEWOK

    End Function

    ''' <summary>
    ''' Returns False whenever the range is unset, even if the set's own values are ordered.
    ''' </summary>
    Private Function checkRangeForSet(ByVal useSet As Long) As Boolean
        ' Only checks non-range energy windows, focuses on LLD > HLD
        ' and also values above 0 but less than 0.00001

        ' If invalid, returns false.
        Dim HLD_V_Check As Double
        Dim bChk As Boolean = False

        Dim LLD_V_Check As Double

        LLD_V_Check = LLD_V(useSet)
        HLD_V_Check = HLD_V(useSet)

        ' With the range set, a set passes if both limits are effectively zero or if LLD <= HLD.
        If Not LLD_V(RANGE) = -1 Then
            If LLD_V_Check < 0.00001 And HLD_V_Check < 0.00001 Then
                'LLD_V_current can be 0 and HLD_V_current can be 0, that is ok, just set to zero
                'but both cannot be 0.
                bChk = True
            ElseIf LLD_V_Check <= HLD_V_Check Then
                bChk = True
            End If
        End If

        Return bChk

    End Function

#End Region

#Region "Energy Window Entry String Formatting "

    Public Sub newEntry(ByVal sRow() As String)
        ' Create a new entry based on the string values of the row. This
        ' is generally from a file and the string values are comma delimited.

        ' No error checking.

        nuc = sRow(0)

        ' Only the nuclide and range are in the file, the rest are filled in during program execution.
        ' Note the range indexes are 0 based, so are the ranges in the row.
        LLD_V(RANGE) = CDbl("0" & sRow(1))
        ' The range must be loaded before the sets, because setV validates each pair against it.
        HLD_V(RANGE) = CDbl("0" & sRow(2))

        ' Set each of the sets primary, custom, alternate
        setV(PRIMARY, sRow(3), sRow(4))
        ' The return value is ignored here. A pair that setV rejects leaves that set unchanged,
        ' which is 0 for a freshly created entry.
        setV(CUSTOM, sRow(5), sRow(6))
        setV(ALTERNATE, sRow(7), sRow(8))

    End Sub

    ''' <summary>
    ''' Writes nine fields: the name, the range, and the three sets. This is the row length
    ''' EnergyWindows.EW_Read requires.
    ''' </summary>
    Public Function formatEntry() As String
        ' Return the energy window formatted as a comma delimited string.

        ' No error checking.

        ' The format is:
        '   String = "Nuc", EW Primary_LLD, EW Primary_HLD, EW Custom_LLD, EW Custom_HLD, EW Alternate_LLD, EW Alternate_HLD
        '   Tabs, characters, etc should be avoided in the energy window text.

        Dim q As String = """"
        Dim sReturn As String

        ' Add the Nuc to the string.
        sReturn = q & nuc & q

        ' Delimit with commas.
        sReturn = sReturn & ", "

        ' Add the energy windows values to the string.
        sReturn = sReturn & LLD_V(RANGE) & ", " & HLD_V(RANGE) & ", " _
            & LLD_V(PRIMARY) & ", " & HLD_V(PRIMARY) & ", " _
            & LLD_V(CUSTOM) & ", " & HLD_V(CUSTOM) & ", " _
            & LLD_V(ALTERNATE) & ", " & HLD_V(ALTERNATE) _
            & vbCrLf

        Return sReturn

    End Function

    ''' <summary>
    ''' Inverse of getSetIndex. Index 0 (the range) and any other value map to S_NOT_SET.
    ''' </summary>
    Friend Shared Function getSetName(ByVal useSet As Long) As String

        Select Case useSet
            Case PRIMARY
                getSetName = S_PRIMARY
            Case CUSTOM
                getSetName = S_CUSTOM
            Case ALTERNATE
                getSetName = S_ALTERNATE
            Case Else
                getSetName = S_NOT_SET
        End Select

    End Function

    ''' <summary>
    ''' Any name other than the three set names returns I_NOT_SET.
    ''' </summary>
    Friend Shared Function getSetIndex(ByVal setName As String) As Long

        Select Case setName
            Case S_PRIMARY
                getSetIndex = PRIMARY
            Case S_CUSTOM
                getSetIndex = CUSTOM
            Case S_ALTERNATE
                getSetIndex = ALTERNATE
            Case Else
                getSetIndex = I_NOT_SET
        End Select

    End Function

#End Region

End Class
