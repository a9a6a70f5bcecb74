' STAND-IN for the dose model FIELDRN.EXE, which cannot be had here. It is NOT a dosimetry model:
' it turns ICAT's input file into the three results with plain arithmetic, so that ICAT's
' Calculate Results can run end to end. Its numbers must not be used to assess anyone.
'
' Called as ICAT calls the model: FIELDRN.EXE "LocalData, CommonData". It reads LocalData\I, as
' ICAT writes it, and writes LocalData\O: three lines "name, SI value, conventional value".
Imports System.IO

Module Model
    ' Physical half-lives (days) of the nuclides, INUC 1 to 5: Co-60, Sr-90, I-131, Cs-137, Ir-192.
    Private ReadOnly HalfLife_d() As Double = {1925.3, 10523.0, 8.02, 11020.0, 73.83}
    ' Committed effective dose per intake (Sv/Bq): one plain factor for each mode of intake.
    Private Const DOSE_PER_BQ_INHALED As Double = 0.000000005
    Private Const DOSE_PER_BQ_INGESTED As Double = 0.000000013
    ' Counts per decay with the source against the detector; it falls off with the square of
    ' (DIST_REF_CM + distance).
    Private Const EFFICIENCY As Double = 0.01
    Private Const DIST_REF_CM As Double = 10.0
    Private Const COMMITMENT_DAYS As Double = 50 * 365.25
    Private Const BQ_PER_UCI As Double = 37000.0

    Function Main(ByVal args() As String) As Integer
        Dim folders() As String = Split(Join(args, " "), ",")
        Dim localData As String = Trim(folders(0))
        Dim values As New Dictionary(Of String, String)

        ' Each line is a quoted list of names, then their values in the same order.
        For Each line As String In File.ReadAllLines(Path.Combine(localData, "I"))
            Dim q As Integer = line.IndexOf("'"c, 1)
            Dim names() As String = line.Substring(1, q - 1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim fields() As String = line.Substring(q + 1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To Math.Min(names.Length, fields.Length) - 1
                values(names(i)) = fields(i)
            Next
        Next

        Dim elapsed_d As Double = CDbl(values("TLAPS"))
        Dim net_cpm As Double = CDbl(values("CPM")) - CDbl(values("BKG"))
        Dim dist_cm As Double = CDbl(values("DIST"))
        Dim halfLife As Double = HalfLife_d(CInt(values("INUC")) - 1)
        Dim lambda As Double = Math.Log(2) / halfLife

        ' Activity now, from the net reading and the distance; intake, decayed back to the intake.
        Dim activity_Bq As Double = net_cpm / 60 / (EFFICIENCY * (DIST_REF_CM / (DIST_REF_CM + dist_cm)) ^ 2)
        Dim intake_Bq As Double = activity_Bq * Math.Exp(lambda * elapsed_d)
        Dim committed_Sv As Double = intake_Bq * If(values("LING") = "T", DOSE_PER_BQ_INGESTED, DOSE_PER_BQ_INHALED)
        ' The part of the committed dose delivered in the days since the intake.
        Dim toDate_Sv As Double = committed_Sv * (1 - Math.Exp(-lambda * elapsed_d)) / (1 - Math.Exp(-lambda * COMMITMENT_DAYS))

        Using o As New StreamWriter(Path.Combine(localData, "O"), False)
            o.WriteLine(result("Intake", intake_Bq / 1000000.0, intake_Bq / BQ_PER_UCI))
            o.WriteLine(result("CED now", toDate_Sv * 1000, toDate_Sv * 100))
            o.WriteLine(result("CED committed", committed_Sv * 1000, committed_Sv * 100))
        End Using
        Return 0
    End Function

    Private Function result(ByVal name As String, ByVal si As Double, ByVal conventional As Double) As String
        Return name & ", " & si.ToString("0.000E+00") & ", " & conventional.ToString("0.000E+00")
    End Function
End Module
