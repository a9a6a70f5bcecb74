Public Class Phantoms
    Private Const MAXKIDS As Int64 = 5
    Private path As Paths

    Private Const FILENAME As String = "Thyroid.DAT"

    Public Structure phantom
        Public ludlum_cm As Single
        Public captus_cm As Single
        Public wgt_kg As Single
        Public age_y As Single
    End Structure
    ''' <summary>
    ''' This has MAXKIDS+1 slots; only 0 to MAXKIDS-1 are filled and searched.
    ''' </summary>
    Private data(MAXKIDS) As phantom

    Private isLoaded As Boolean = False         'checks to see if file is loaded

    Public Sub New(ByVal p As Paths)
        Try
            path = p
            init()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The file is read at most once; after a successful load, later calls do nothing.
    ''' </summary>
    Public Sub init()
        If (Not isLoaded) Then
            isLoaded = readPhantoms()
        End If
    End Sub
    ''' <summary>
    ''' This stops at the first row whose wgt_kg exceeds w, and returns 0.0 if none does.
    ''' </summary>
    Public Function getMinDistance_wgt_cm(ByVal instrument As String, ByVal w As Double) As Double
        Dim min As Double = 0.0
        Dim seqNum As Int64

        For seqNum = 0 To MAXKIDS - 1
            If w < data(seqNum).wgt_kg Then
                If instrument = "Ludlum 44-2" Then
                    min = data(seqNum).ludlum_cm
                Else
                    min = data(seqNum).captus_cm
                End If

                Exit For        'exit since we are using the structure
            End If
        Next

        Return min
    End Function

    ''' <summary>
    ''' This stops at the first row whose age_y exceeds a, and returns 0.0 if none does. Any
    ''' instrument other than "Ludlum 44-2" gets captus_cm.
    ''' </summary>
    Public Function getMinDistance_age_cm(ByVal instrument As String, ByVal a As Double) As Double
        Dim min As Double = 0.0
        Dim seqNum As Int64

        For seqNum = 0 To MAXKIDS - 1
            If (a < data(seqNum).age_y) Then
                If instrument = "Ludlum 44-2" Then
                    min = data(seqNum).ludlum_cm
                Else
                    min = data(seqNum).captus_cm
                End If

                Exit For        'exit since we are using the structure
            End If
        Next

        Return min
    End Function

    'Read Thyroid.DAT containing min approach dist and catageory based on weight 
    Private Function readPhantoms() As Boolean
        Dim strFields As String()
        Dim seqNum As Int64
        ' The file is read from CommonData, subfolder EWs.
        Dim sFile As String = path.CommonData() & "EWs\" & FILENAME
        Dim worked As Boolean = True

        Try
            Using reader As New FileIO.TextFieldParser(sFile)
                reader.TextFieldType = FileIO.FieldType.Delimited
                reader.SetDelimiters(" ")

                strFields = reader.ReadFields()              'read the header (#rows and cols to read)

                For seqNum = 0 To MAXKIDS - 1
                    strFields = reader.ReadFields()          'read a row of data
                    ' A row without exactly 7 fields leaves its slot at zeros; Val also gives 0
                    ' for text that is not a number.
                    If strFields.Length = 7 Then            'req'd 7 columns on each row, 0<->6
                        data(seqNum).ludlum_cm = Val(strFields(1))
                        data(seqNum).captus_cm = Val(strFields(2))
                        data(seqNum).wgt_kg = Val(strFields(4))
                        data(seqNum).age_y = Val(strFields(6))
                    End If
                Next
            End Using
        Catch ex As Exception
            ' Any read error, including too few rows, shows the message and End stops the whole
            ' application.
            MessageBox.Show(ex.Message)
            End
        End Try

        Return worked
    End Function
End Class
