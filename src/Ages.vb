''' <summary>
''' Fills an age combo box with either year choices (1 to 24 plus a 25-or-older entry) or month
''' choices (1 to 11), and reads the selection back as an age in years. The inMonths flag is set by
''' whichever loader ran last and decides how getAge scales the chosen text, so a loader must run
''' before an age is read.
''' </summary>
Public Class Ages

    Public Const AGE_INIT_VALUE As String = "Select Age"
    Const AGE_MIN_YEAR As Short = 1
    Const AGE_ADULT As Short = 20
    Private inMonths As Boolean

    Public Sub New()
    End Sub

    Public Sub init(ByRef cboAge As ComboBox)
        loadYears(cboAge)
    End Sub

    Public Function isSet(ByRef cboAge As ComboBox) As Boolean
        Dim b As Boolean
        b = (cboAge.Text <> "") And (cboAge.Text <> AGE_INIT_VALUE)
        Return b
    End Function

    Public Function getAge(ByRef cboAge As ComboBox) As Single
        Dim a As Single = 0
        If isSet(cboAge) Then
            ' Any text starting with 25, such as the catch-all entry, is read as exactly 25 years,
            ' which formatAge later tests for.
            If cboAge.Text Like "25*" Then
                a = 25
            Else
                a = Val(cboAge.Text)
                If (inMonths) Then
                    ' Months become fractional years, e.g. 6 gives 0.5.
                    a = a / 12.0
                End If
            End If
        End If
        Return a
    End Function

    Public Function isAdult(ByRef cboAge As ComboBox) As Boolean
        ' In month mode the largest value is 11/12 of a year, so this is true only for a selection
        ' of 20 or more from the year list.
        Return getAge(cboAge) >= AGE_ADULT
    End Function

    Public Function formatAge(ByRef cboAge As ComboBox) As String
        If (getAge(cboAge) = 25) Then
            Return "25 years or older"
        Else
            Return cboAge.Text & IIf(inMonths, " months", " years")
        End If
    End Function

    Public Sub loadYears(ByRef cboAge As ComboBox)
        Dim s As String = cboAge.Text
        Dim i As Short
        inMonths = False
        cboAge.Items.Clear()
        cboAge.Items.Add(AGE_INIT_VALUE)

        For i = AGE_MIN_YEAR To 24
            cboAge.Items.Add(CStr(i))
        Next
        cboAge.Items.Add("25 or older")

        ' The previous text survives only if it matches an item exactly; for example "18" survives
        ' a reload of years but resets to the prompt under loadMonths, whose list stops at 11.
        If (cboAge.FindStringExact(s) >= 0) Then
            cboAge.Text = s
        Else
            cboAge.Text = AGE_INIT_VALUE
        End If
    End Sub

    Public Sub loadMonths(ByRef cboAge As ComboBox)
        Dim s As String = cboAge.Text
        Dim i As Short
        If (cboAge.FindStringExact(s) > 0) Then
            cboAge.Text = s
        End If

        inMonths = True
        cboAge.Items.Clear()
        cboAge.Items.Add(AGE_INIT_VALUE)

        For i = 1 To 11
            cboAge.Items.Add(CStr(i))
        Next

        If (cboAge.FindStringExact(s) >= 0) Then
            cboAge.Text = s
        Else
            cboAge.Text = AGE_INIT_VALUE
        End If
    End Sub
End Class
