''' <summary>
''' Holds a device name, its IF number and the window permissions the forms check.
''' </summary>
Public Class Device
    'private class representing a data collection device.
    Public name As String
    Public IF_num As Long
    Public allowPrimaryWindow As Boolean
    Public allowCustomWindow As Boolean
    Public allowAlternateWindow As Boolean
    'set default value to false - detector - only exposure rate has it set to true. 
    Public allowAlternateEdits As Boolean

    Public Sub New(ByVal iname As String, ByVal iFnum As Long, ByVal allowPrimaryWin As Boolean, ByVal allowCustomWin As Boolean, ByVal allowAlternateWin As Boolean, ByVal allowAlternateEdit As Boolean)
        Try
            name = iname
            IF_num = iFnum
            allowPrimaryWindow = allowPrimaryWin
            allowCustomWindow = allowCustomWin
            allowAlternateWindow = allowAlternateWin
            allowAlternateEdits = allowAlternateEdit
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' IF_num stays 0 and all permission flags stay False.
    ''' </summary>
    Public Sub New(ByVal iname As String)
        Try
            name = iname
        Catch ex As Exception
        End Try

    End Sub

End Class

Public Class Devices
    'private class holding the list of data collection devices that ICAT can support, and some attributes.
    Public Const I_NOT_SET As Integer = -1           'used to find out if a device setting has been initialized by the user
    Private devList As New List(Of Device)
    'set up constants for the device names, used in selecting from the comboboxes
    Public Const DEVICE_LUDLUM As String = "Ludlum 44-2"
    Public Const DEVICE_CAPTUS As String = "Captus 3000"
    Public Const DEVICE_TPM As String = "TPM-903B"
    Public Const DEVICE_EXP As String = "Exposure Rate"

    Public Const UNITS_microRPerHour As String = "μR/hr"
    Public Const UNITS_cps As String = "cps"
    Public Const UNITS_cpm As String = "cpm"
    Public Const UNITS_kcpm As String = "kcpm"
    Public Const UNITS_counts As String = "total counts"
    Public Const UNITS_kcounts As String = "total kcounts"

    ''' <summary>
    ''' Count() reports the real list size. This constant is not tied to it.
    ''' </summary>
    Public Const N_DEVS As Short = 4

    Private current As Short
    'index into devList vector - the one the user has currently selected

    Public Sub New()
        ' IF numbers run 1 to 4 while list indices run 0 to 3. getIFNum returns the first,
        ' findIndex the second. Only Exposure Rate allows Alternate edits.
        Try
            devList.Add(New Device(DEVICE_LUDLUM, 1, True, True, False, False))
            devList.Add(New Device(DEVICE_CAPTUS, 2, True, True, False, False))
            devList.Add(New Device(DEVICE_TPM, 3, True, True, True, False))
            ' Exposure Rate allows no windows, so canUseWindows is False for it.
            devList.Add(New Device(DEVICE_EXP, 4, False, False, False, True))
            init()
        Catch ex As Exception
        End Try

    End Sub

    Public Sub init()
        current = I_NOT_SET     'not yet set
    End Sub

    Public Function Count() As Short
        Return devList.Count
    End Function

    ''' <summary>
    ''' Names match without regard to case, and the first match wins. Returns I_NOT_SET when no name
    ''' matches.
    ''' </summary>
    Public Function findIndex(ByVal d As String) As Long
        'returns index to vector devlist for the device whose name matches
        Dim i As Long
        findIndex = I_NOT_SET
        For i = 0 To devList.Count - 1
            If UCase(devList(i).name) = UCase(d) Then
                findIndex = i
                Exit For
            End If
        Next i

    End Function

    Public Function setCurrent(ByVal devName As String) As Device
        'sets value of current to index in devLiist to devName given by form calling this method
        'returns device object so that caller can get its attributes
        current = findIndex(devName)
        ' An unknown name clears the current selection, not just failing to change it.
        If current = I_NOT_SET Then
            Return Nothing
        Else
            Return devList(current)
        End If

    End Function

    Public Function getCurrent() As Device
        'returns a reference to currently selected device object created by user, nothing if user hasn't selected a device yet
        Dim d As Device
        If isSet() Then
            d = devList(current)
        Else
            d = Nothing
        End If
        Return d
    End Function

    Private Function isSet() As Boolean
        Return (current <> I_NOT_SET)
    End Function

    Public Function getName() As String
        If isSet() Then
            Return devList(current).name
        Else
            Return ""
        End If

    End Function

    Public Function canUsePrimarySet() As Boolean
        'see if current device can do primary distance set. Return false if current device is not set
        If isSet() Then
            ' Assigning to the function name returns the flag just as Return would.
            canUsePrimarySet = devList(current).allowPrimaryWindow
        Else
            Return False
        End If

    End Function

    Public Function canUseCustomSet() As Boolean
        'see if current device can do custom window sets. Return false if current device is not set
        If isSet() Then
            canUseCustomSet = devList(current).allowCustomWindow
        Else
            Return False
        End If

    End Function

    Public Function canUseAlternateSet() As Boolean
        'see if current device can do alt sets. Return false if current device is not set
        If isSet() Then
            canUseAlternateSet = devList(current).allowAlternateWindow
        Else
            Return False
        End If

    End Function

    Public Function canEditAlternateSet() As Boolean
        'see if current device can have alt sets edited - exposure rate = yes (has no ability to place windows in the form).
        If isSet() Then
            canEditAlternateSet = devList(current).allowAlternateEdits
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Or evaluates all three checks. Each one returns False while no device is selected.
    ''' </summary>
    Public Function canUseWindows() As Boolean
        'can they use any kind of windows (all sets = custom, primary, and eye)
        canUseWindows = (canUsePrimarySet() Or canUseCustomSet() Or canUseAlternateSet())

    End Function

    ''' <summary>
    ''' This looks up by name and does not change the current selection.
    ''' </summary>
    Public Function getIFNum(ByVal sDev As String) As Long
        Dim d As Long = findIndex(sDev)
        If d = I_NOT_SET Then
            Return I_NOT_SET
        Else
            Return devList(d).IF_num
        End If

    End Function

    Public Sub loadCombo(ByVal cmbo As ComboBox)
        Dim d As Device

        cmbo.Items.Clear()
        For Each d In devList
            ' Items appear in devList order, which is also the index order used by findIndex.
            cmbo.Items.Add(d.name)
        Next d
    End Sub

    Public Sub loadComboUnits(ByVal devName As String, ByVal cmbo As ComboBox)
        'populates the units selection on Q0 based on the device name chosen by the user. 
        'Each device may have anywhere from one to 4 different units that the device can measure.
        cmbo.Items.Clear()
        ' This compare is case-sensitive, unlike findIndex. Any other name, even an unknown one,
        ' gets the four count units.
        If devName = DEVICE_EXP Then
            cmbo.Items.Add(UNITS_microRPerHour)
        ElseIf devName = DEVICE_TPM Then
            cmbo.Items.Add(UNITS_cps)
        Else
            cmbo.Items.Add(UNITS_cpm)
            cmbo.Items.Add(UNITS_kcpm)
            cmbo.Items.Add(UNITS_counts)
            cmbo.Items.Add(UNITS_kcounts)
        End If
        ' Every branch adds at least one item, so Items(0) always exists.
        cmbo.Text = cmbo.Items(0)       'makes units the default unit and triggers a valchange
    End Sub

End Class
