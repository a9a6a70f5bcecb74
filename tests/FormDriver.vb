Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the ICAT form as the program does and works it as its user would.
''' </summary>
Friend Module FormDriver
    Friend ReadOnly LocalData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ICAT") & "/"
    Friend ReadOnly CommonData As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ICAT") & "/"

    ''' <summary>A user's first start: no saved settings or reports, the shipped energy windows.</summary>
    Friend Function FirstStart() As Global.ICAT.ICAT
        ' The README's test command points LocalData at a scratch folder: a user's own is never wiped.
        If Environment.GetEnvironmentVariable("XDG_DATA_HOME") = "" Then Throw New InvalidOperationException("XDG_DATA_HOME must name a scratch folder.")
        If Directory.Exists(LocalData) Then Directory.Delete(LocalData, True)
        Directory.CreateDirectory(LocalData & "Clients")
        Directory.CreateDirectory(LocalData & "EWs")
        For Each f As String In Directory.GetFiles(CommonData & "EWs", "*.DAT")
            If Path.GetFileName(f) <> "Thyroid.DAT" Then File.Copy(f, LocalData & "EWs/" & Path.GetFileName(f))
        Next
        Return Start()
    End Function

    ''' <summary>The form built and shown, as My.MyApplication does, over what LocalData holds now.</summary>
    Friend Function Start() As Global.ICAT.ICAT
        Dim form As New Global.ICAT.ICAT()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Runs act; the message box it opens is closed and its text given back, "" if none.</summary>
    Friend Function MessageFrom(ByVal act As Action) As String
        Dim text As String = ""
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Nothing
                For Each open As Form In Application.OpenForms
                    If open.GetType().Name = "MessageBoxForm" Then box = open
                Next
                If box IsNot Nothing Then
                    text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End If
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return text
    End Function

    ''' <summary>Raises one of a control's events as the user's action would, e.g. Raise(box, "OnKeyDown", keys).</summary>
    Friend Sub Raise(ByVal control As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Friend Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Waits until done() holds, or the seconds run out.</summary>
    Friend Sub WaitUntil(ByVal done As Func(Of Boolean), ByVal seconds As Integer)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do While DateTime.Now < deadline AndAlso Not done()
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>The model's input file, as the last calculation wrote it.</summary>
    Friend Function ModelInput() As String()
        Return File.ReadAllLines(LocalData & "I")
    End Function

    ''' <summary>The model's three results (intake, dose now, committed dose) in one column: 1 SI, 2 conventional.</summary>
    Friend Function ModelResults(ByVal column As Integer) As String()
        Return File.ReadAllLines(LocalData & "O").Select(Function(line) Split(line, ",")(column).Trim()).ToArray()
    End Function

    Friend Function Calculate(ByVal form As Global.ICAT.ICAT) As String
        Return MessageFrom(Sub() form.cmdCalculateResults.PerformClick())
    End Function

    ''' <summary>
    ''' A complete incident and client: Cs-137 inhaled two days before a Ludlum 44-2 count of 500 cpm
    ''' over 50 cpm background, at 1 ft, of a 20-year-old woman.
    ''' </summary>
    Friend Sub EnterGoodInput(ByVal form As Global.ICAT.ICAT)
        Dim scan As DateTime = DateTime.Now.AddMinutes(-5)
        With form
            .cmboInstrument.Text = "Ludlum 44-2"
            .rbCs137.Checked = True
            .rbInhalation.Checked = True
            .dtScanDate.Value = scan
            .dtScanTime.Value = scan
            .dtExposureDate.Value = scan.AddDays(-2)
            .dtExposureTime.Value = scan.AddDays(-2)
            .txtBGroundAnt.Text = "50"
            .txtCountAnt.Text = "500"
            .txtLastName.Text = "Doe"
            .txtFirstName.Text = "Jane"
            .cboAge.Text = "20"
            .rbSexFemale.Checked = True
            .rbDistance2.Checked = True
        End With
    End Sub
End Module
