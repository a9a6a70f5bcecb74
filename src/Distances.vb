''' <summary>
''' Stores one distance in centimetres along with the text and unit name it was entered with, so it
''' can be shown back as typed. Setters convert from cm, inches or feet, and the value DIST_NOT_SET
''' marks an empty entry. The getters scale the stored cm value without checking it, so callers test
''' isSet first.
''' </summary>
Public Class Distances
    'a class to hold a measured distance (cm). Distance can be specified by units of cm, inches, or feet
    Public Const UNITS_CM As String = "cm"
    Public Const UNITS_IN As String = "inches"
    Public Const UNITS_FT As String = "feet"
    'units of cm are always used internally
    Public Const FT_TO_IN As Single = 12.0
    Public Const IN_TO_CM As Single = 2.54
    Public Const IN_TO_FT As Single = 1 / FT_TO_IN
    ''' <summary>
    ''' 12 × 2.54, so one foot is 30.48 cm.
    ''' </summary>
    Public Const FT_TO_CM As Single = FT_TO_IN * IN_TO_CM
    Public Const CM_TO_IN As Single = 0.393700787
    Public Const CM_TO_FT As Single = 0.0328084
    Public Const DIST_NOT_SET As Integer = -31999

    Private Structure DistType
        Private distV As Single
        Private distText As String
        Private unitsText As String
        Public Sub init()
            distV = DIST_NOT_SET
            distText = ""
            unitsText = ""
        End Sub
        Public Sub init(ByVal v As Single, ByVal origTextValue As String, ByVal origUnits As String)
            distV = v
            distText = origTextValue
            unitsText = origUnits
        End Sub

        Public Function isSet() As Boolean
            Return (distV <> DIST_NOT_SET)
        End Function
        ''' <summary>
        ''' Joins the original text and unit, trimmed so that an unset entry gives an empty string.
        ''' </summary>
        Public Overrides Function toString() As String
            'tostring() is a dotnet standard function that we are overridding
            Return Trim(distText & " " & unitsText)
        End Function

        Public Function value() As Single
            Return (distV)
        End Function

    End Structure

    Private dist As DistType

    Public Sub New()
        Try
            init()
        Catch
        End Try
    End Sub

    Public Sub init()
        dist.init()
    End Sub

    Public Function isSet() As Boolean
        Return dist.isSet()
    End Function

    Public Sub setDist(ByVal vOrigAsText As String, ByVal unitsOrig As String)
        Try
            ' Val reads the leading number of the text, and the raw text is kept for display.
            setDist(Val(vOrigAsText), unitsOrig, vOrigAsText)
        Catch
            dist.init()
        End Try
    End Sub


    Public Sub setDist(ByVal vOrig As Single, ByVal unitsOrig As String, Optional ByVal vOrigAsText As String = "")
        'converts given number to cm from given units, then inits internal storage

        Dim v_cm As Single = DIST_NOT_SET

        Try
            ' A not-set input clears the entry. An unknown unit stores the not-set marker as the
            ' value, so isSet then reports False even though the text is kept.
            If (vOrig <> DIST_NOT_SET) Then
                Select Case unitsOrig
                    Case UNITS_CM
                        v_cm = vOrig
                    Case UNITS_IN
                        v_cm = vOrig * IN_TO_CM
                    Case UNITS_FT
                        v_cm = vOrig * FT_TO_CM
                    Case Else
                        v_cm = DIST_NOT_SET
                End Select
                ' Without supplied text the number is formatted with two decimals, e.g. 3 feet
                ' stores 91.44 cm and displays "3.00 feet".
                dist.init(v_cm, IIf(vOrigAsText = "", Format(vOrig, "F"), vOrigAsText), unitsOrig)
            Else
                dist.init()
            End If
        Catch
        End Try

    End Sub

    Public Function getDist_cm() As Double
        Return dist.value

    End Function

    Public Function getDist_in() As Double
        ' An unset entry scales the marker too, giving a large negative number rather than an
        ' error.
        Return dist.value * CM_TO_IN

    End Function

    Public Function getDist_ft() As Double
        Return dist.value * CM_TO_FT

    End Function

    Public Function getDist() As String
        Return dist.tostring()

    End Function

End Class
