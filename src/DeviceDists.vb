''' <summary>
''' Keeps a fixed array of Distances objects addressed by a small integer index and offers per-index
''' setters, display labels and cm values, plus the smallest and largest set distance among indices
''' 1 to N_DISTS. Values given in bulk through init are taken as feet and converted to cm inside
''' each Distances object. Nearly every method swallows exceptions and falls back to a default:
''' empty text, 0, or False.
''' </summary>
Public Class DeviceDists
    'Holds a collection of Distances objects, one for each device except exposure rate

    Private Const N_DISTS As Short = 4
    Private Const V_MAX As Single = 100000.0!
    Private Const V_MIN As Single = 0.0!
    Private devDist(N_DISTS + 1) As Distances
    Public Sub New()
        Dim i As Short

        Try
            For i = 0 To N_DISTS
                devDist(i) = New Distances
            Next
            init()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub New(ByVal v() As Single)
        Dim i As Short
        Try
            For i = 0 To N_DISTS
                devDist(i) = New Distances
            Next
            init(v)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub init(ByVal ParamArray v() As Single)
        Dim i As Short
        Try
            For i = 0 To N_DISTS
                ' Values are read by position in feet; if fewer than N_DISTS+1 are supplied, the
                ' out-of-range read ends the loop, leaving earlier indices updated and later ones
                ' unchanged.
                set1(i, v(i), "feet")
            Next
        Catch ex As Exception

        End Try

    End Sub

    Public Sub set1(ByVal indx As Short, ByVal v As Single, Optional ByVal units As String = Distances.UNITS_FT)
        Try
            devDist(indx).setDist(v, units)

        Catch ex As Exception

        End Try

    End Sub

    Public Sub init()
        Dim d As Distances
        Try
            For Each d In devDist
                d.init()
            Next
        Catch ex As Exception

        End Try

    End Sub

    Public Function isSet(ByVal indx As Short) As Boolean
        Dim b As Boolean = False
        Try
            b = devDist(indx).isSet()
        Catch ex As Exception

        End Try
        Return b
    End Function

    Public Function label(ByVal indx As Short) As String
        Dim s As String = ""
        Try
            With devDist(indx)
                If Not .isSet() Then
                    s = ""
                ' Distances under one foot are shown in inches, e.g. 15.24 cm reads "6 inches
                ' (15.2 cm)"; larger ones are shown in whole feet, e.g. 91.44 cm reads "3 ft (91.4
                ' cm)".
                ElseIf .getDist_ft() = 0 Then
                    s = "0 ft"
                ElseIf .getDist_ft() < 1 Then
                    s = Format(.getDist_in(), "#0.#") & " inches" & " (" & Format(.getDist_cm(), "###0.#") & " cm)"
                Else
                    s = Format(.getDist_ft(), "##0") & " ft" & " (" & Format(.getDist_cm(), "###0.#") & " cm)"
                End If
            End With
        Catch ex As Exception

        End Try
        Return s
    End Function

    Public Function getDist_cm(ByVal indx As Short) As Single
        Dim v As Single = 0.0
        Try
            ' Unset entries report 0 instead of the internal not-set marker.
            If devDist(indx).isSet Then
                v = devDist(indx).getDist_cm
            Else
                v = 0.0
            End If
        Catch ex As Exception

        End Try
        Return v
    End Function

    Public Function isVisible(ByVal indx As Short) As Boolean
        Dim b As Boolean = False
        Try
            b = isSet(indx)
        Catch ex As Exception

        End Try
        Return b
    End Function

    Public Function minForOther_cm() As Single
        Dim v As Single = V_MAX
        Dim i As Short

        ' Index 0 is left out of the comparison; V_MAX acts as a sentinel, so with no set entry
        ' the result falls back to V_MIN (0).
        For i = 1 To N_DISTS
            If (devDist(i).isSet And devDist(i).getDist_cm < v) Then v = devDist(i).getDist_cm
        Next i

        If (v = V_MAX) Then v = V_MIN

        Return v

    End Function

    Public Function maxForOther_cm() As Single
        Dim v As Single = V_MIN
        Dim i As Short

        ' Finds the largest set distance among indices 1 to N_DISTS; the result stays 0 when none
        ' is set.
        For i = 1 To N_DISTS
            If (devDist(i).isSet And devDist(i).getDist_cm > v) Then v = devDist(i).getDist_cm
        Next i

        If (v = V_MIN) Then v = V_MIN

        Return v

    End Function

    Public Function displayCMAsUnits(ByVal v_cm As Single, ByVal convertToUnits As String) As String
        'used in comboNU or similar forms to display the distances values to user in user's desired units. Input distance is always in cm
        Dim unitsInt As String = convertToUnits
        Dim valInt As Single

        ' The input is always cm and is scaled by the matching factor; an unrecognized unit yields
        ' the not-set marker, and the unit text is passed through unchanged.
        Select Case convertToUnits
            Case Distances.UNITS_CM
                valInt = v_cm
            Case Distances.UNITS_IN
                valInt = v_cm * Distances.CM_TO_IN
            Case Distances.UNITS_FT
                valInt = v_cm * Distances.CM_TO_FT
            Case Else
                valInt = Distances.DIST_NOT_SET
        End Select

        ' Only a value of exactly 1 switches inches or feet to the singular form; cm is left as
        ' is.
        If (valInt = 1) Then
            'make singular
            Select Case convertToUnits
                Case Distances.UNITS_CM
                Case Distances.UNITS_IN
                    unitsInt = "inch"
                Case Distances.UNITS_FT
                    unitsInt = "foot"
                Case Else
                    unitsInt = ""
            End Select
        End If

        Return (Format(valInt, "###0.##") & " " & unitsInt)

    End Function

End Class
