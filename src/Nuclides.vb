''' <summary>
''' Holds a fixed table of five radionuclides, each made in the constructor with its name and a
''' number from 1 to 5. Callers look up a name by position with getNucName, or a position by name
''' with findIndex. getIFNum uses findIndex to return the stored number. An unknown name gives -1
''' from both findIndex and getIFNum, and a bad position gives an empty name.
''' </summary>
Public Class Nuclides
    Public Const CO_60 As String = "Co-60"
    Public Const SR_90 As String = "Sr-90"
    Public Const I_131 As String = "I-131"
    Public Const CS_137 As String = "Cs-137"
    Public Const IR_192 As String = "Ir-192"

    Public Const COUNT As Int16 = 5

    Private nucs(COUNT - 1) As nuclide
    Private Const NUC_NOT_SET As Integer = -1

    Public Sub New()
        Try
            nucs(0) = New nuclide(CO_60, 1)
            nucs(1) = New nuclide(SR_90, 2)
            nucs(2) = New nuclide(I_131, 3)
            nucs(3) = New nuclide(CS_137, 4)
            nucs(4) = New nuclide(IR_192, 5)
        Catch ex As Exception

        End Try
    End Sub        'New - constructor

    Public Function numNucs() As Int64
        Return nucs.Count
    End Function

    Public Function getNucName(ByVal seqNum As Int16) As String

        Dim nucName As String

        Try
            nucName = nucs(seqNum).name
        Catch ex As Exception
            ' A position outside 0 to 4 throws, and the empty name stands for it.
            nucName = ""
        End Try

        Return nucName
    End Function


    Public Function findIndex(ByVal nucName As String) As Int16
        Dim index As Int16 = NUC_NOT_SET
        Dim seqnum As Int16

        For seqnum = 0 To nucs.Count - 1
            ' Both sides are upper-cased, so "cs-137" finds "Cs-137" at index 3.
            If nucs(seqnum).name.ToUpper() = nucName.ToUpper Then
                index = seqnum
                Exit For
            End If
        Next

        Return index
    End Function

    Public Function getIFNum(ByVal sNuc As String) As Int16
        Dim IF_num As Int16 = -1
        Dim index As Int16

        index = findIndex(sNuc)

        If (index = NUC_NOT_SET) Then
            IF_num = -1
        Else
            Return nucs(index).IF_num
        End If

        Return IF_num
    End Function
End Class
