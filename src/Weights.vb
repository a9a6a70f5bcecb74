Public Class Weights
    Private weight_kgs As Double
    Private weightText As String
    Private isRequired As Boolean

    ''' <summary>
    ''' Zero also means "not set", so a weight of 0 counts as unset.
    ''' </summary>
    Private Const INIT_NOT_SET As Short = 0

    Public Sub New()
        Try
            init()
        Catch ex As Exception

        End Try
    End Sub             'constructor
    Public Sub init()
        weight_kgs = INIT_NOT_SET
        weightText = ""
        isRequired = False
    End Sub             'initialize

    ''' <summary>
    ''' When no weight is required, this is always True, even with nothing entered.
    ''' </summary>
    Public Function isSet() As Boolean
        If isRequired Then
            Return (weight_kgs <> INIT_NOT_SET)
        Else
            Return True
        End If
    End Function        'check if the weight has been set

    Public Sub setRequired(Optional ByVal tf As Boolean = True)
        isRequired = tf
    End Sub             'set required true/false depending on whether optional

    Public Sub setWeight(ByVal w As String, ByVal LbsChecked As Boolean, ByVal kgsChecked As Boolean)
        weightText = w
        Dim dblWeight As Double = 0.0
        ' With no unit checked or empty text, the weight stays 0, meaning unset.
        If ((LbsChecked Or kgsChecked) AndAlso Len(weightText) > 0) Then
            Try
                ' Text that cannot be converted resets the weight to 0 instead of throwing.
                dblWeight = CType(weightText, Double)
                If LbsChecked Then
                    ' There are 2.20462 lb per kg, so 110 lb gives about 49.895 kg.
                    dblWeight = dblWeight / 2.20462
                End If
            Catch ex As Exception
                dblWeight = INIT_NOT_SET
            End Try
        End If

        weight_kgs = dblWeight
    End Sub             'set the weight in kgs

    Public Function getWeight_Kgs() As Double
        Return weight_kgs
    End Function        'return the weight in kgs

    Public Function formatWeight_kgs() As String
        Dim weight As String

        ' F3 gives three decimals, for example "49.895 kg"; an unset weight prints "0.000 kg".
        weight = Format(weight_kgs, "F3") & " kg"

        Return weight
    End Function        'format the weight for printing to report
End Class
