Partial Class ICAT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel41 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabPageQRef = New System.Windows.Forms.TabPage()
        Me.rtfQuickHelp = New System.Windows.Forms.RichTextBox()
        Me.TabPageEW = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmdEW_Edit = New System.Windows.Forms.Button()
        Me.cmdEW_Default = New System.Windows.Forms.Button()
        Me.cmdEW_Save = New System.Windows.Forms.Button()
        Me.lblEW_BotLabel_Max_A = New System.Windows.Forms.Label()
        Me.lblEW_Units_Max_A = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Max_A = New System.Windows.Forms.Label()
        Me.lblEW_BotLabel_Min_A = New System.Windows.Forms.Label()
        Me.lblEW_Units_Min_A = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Min_A = New System.Windows.Forms.Label()
        Me.lblEW_BotLabel_Max_C = New System.Windows.Forms.Label()
        Me.lblEW_Units_Max_C = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Max_C = New System.Windows.Forms.Label()
        Me.lblEW_BotLabel_Min_C = New System.Windows.Forms.Label()
        Me.lblEW_Units_Min_C = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Min_C = New System.Windows.Forms.Label()
        Me.lblEW_BotLabel_Max_P = New System.Windows.Forms.Label()
        Me.lblEW_Units_Max_P = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Max_P = New System.Windows.Forms.Label()
        Me.lblEW_BotLabel_Min_P = New System.Windows.Forms.Label()
        Me.txtEW_Min_A_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_A_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_A_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_A_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_A_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_A_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_A_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_C_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_C_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.gbEW = New System.Windows.Forms.GroupBox()
        Me.rbEW_A = New System.Windows.Forms.RadioButton()
        Me.rbEW_P = New System.Windows.Forms.RadioButton()
        Me.rbEW_C = New System.Windows.Forms.RadioButton()
        Me.lblEW_Title = New System.Windows.Forms.Label()
        Me.txtEW_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_3 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Min_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Max_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.lblEW_Units_Min_P = New System.Windows.Forms.Label()
        Me.lblEW_TopLabel_Min_P = New System.Windows.Forms.Label()
        Me.txtEW_Nuc_5 = New System.Windows.Forms.TextBox()
        Me.txtEW_Nuc_1 = New System.Windows.Forms.TextBox()
        Me.txtEW_Nuc_6 = New System.Windows.Forms.TextBox()
        Me.txtEW_Nuc_2 = New System.Windows.Forms.TextBox()
        Me.txtEW_Nuc_4 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageMain = New System.Windows.Forms.TabPage()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtNotes = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdResetIncident = New System.Windows.Forms.Button()
        Me.gbIsotope = New System.Windows.Forms.GroupBox()
        Me.rbCs137 = New System.Windows.Forms.RadioButton()
        Me.rbIr192 = New System.Windows.Forms.RadioButton()
        Me.rbI131 = New System.Windows.Forms.RadioButton()
        Me.rbCo60 = New System.Windows.Forms.RadioButton()
        Me.rbSr90 = New System.Windows.Forms.RadioButton()
        Me.gbLung = New System.Windows.Forms.GroupBox()
        Me.rbLung3 = New System.Windows.Forms.RadioButton()
        Me.rbLung1 = New System.Windows.Forms.RadioButton()
        Me.rbLung2 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtExposureTime = New System.Windows.Forms.DateTimePicker()
        Me.lblPathway = New System.Windows.Forms.Label()
        Me.dtExposureDate = New System.Windows.Forms.DateTimePicker()
        Me.gbIntakeMode = New System.Windows.Forms.GroupBox()
        Me.rbIngestion = New System.Windows.Forms.RadioButton()
        Me.rbInhalation = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdNewPatient = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lblResults_Intake_Units = New System.Windows.Forms.Label()
        Me.lblCumulative = New System.Windows.Forms.Label()
        Me.rbResultsUnits_rem = New System.Windows.Forms.RadioButton()
        Me.rbResultsUnits_SI = New System.Windows.Forms.RadioButton()
        Me.lblResults_CED_Lifetime_Units = New System.Windows.Forms.Label()
        Me.lblResults_CED_Now_Units = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtResults_CED_Lifetime = New System.Windows.Forms.TextBox()
        Me.txtResults_CED_Now = New System.Windows.Forms.TextBox()
        Me.txtResults_Intake = New System.Windows.Forms.TextBox()
        Me.cmdCalculateResults = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.gbTP_AdditionalInfo = New System.Windows.Forms.GroupBox()
        Me.rbTP_StandardWidth = New System.Windows.Forms.RadioButton()
        Me.rbTP_ExtraWide = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboBGroundUnits = New System.Windows.Forms.ComboBox()
        Me.lblBGroundDuration = New System.Windows.Forms.Label()
        Me.lblInstrument_Background = New System.Windows.Forms.Label()
        Me.txtBGroundDurationAnt = New System.Windows.Forms.TextBox()
        Me.txtBGroundAnt = New System.Windows.Forms.TextBox()
        Me.cmboInstrument = New System.Windows.Forms.ComboBox()
        Me.gbDistance = New System.Windows.Forms.GroupBox()
        Me.cbDistanceOther_Units = New System.Windows.Forms.ComboBox()
        Me.lblDistanceToDetector = New System.Windows.Forms.Label()
        Me.rbDistance1 = New System.Windows.Forms.RadioButton()
        Me.rbDistance2 = New System.Windows.Forms.RadioButton()
        Me.rbDistance3 = New System.Windows.Forms.RadioButton()
        Me.rbDistanceOther = New System.Windows.Forms.RadioButton()
        Me.txtDistanceOther = New System.Windows.Forms.TextBox()
        Me.rbDistance4 = New System.Windows.Forms.RadioButton()
        Me.gbLocation = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.rbThyroid = New System.Windows.Forms.RadioButton()
        Me.rbChest = New System.Windows.Forms.RadioButton()
        Me.rbAbdomen = New System.Windows.Forms.RadioButton()
        Me.gbPosition = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.rbAnterior = New System.Windows.Forms.RadioButton()
        Me.rbPosterior = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtScanTime = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtScanDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cboCountUnits = New System.Windows.Forms.ComboBox()
        Me.lblCountDuration = New System.Windows.Forms.Label()
        Me.lblInstrument = New System.Windows.Forms.Label()
        Me.txtCountDurationAnt = New System.Windows.Forms.TextBox()
        Me.txtCountAnt = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbWeight = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.rbWeightLbs = New System.Windows.Forms.RadioButton()
        Me.rbWeightKgs = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gbSex = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rbSexMale = New System.Windows.Forms.RadioButton()
        Me.rbSexFemale = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboAge = New System.Windows.Forms.ComboBox()
        Me.rbAgeUnitsYears = New System.Windows.Forms.RadioButton()
        Me.rbAgeUnitsMonths = New System.Windows.Forms.RadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabPageQRef.SuspendLayout()
        Me.TabPageEW.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.gbEW.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageMain.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gbIsotope.SuspendLayout()
        Me.gbLung.SuspendLayout()
        Me.gbIntakeMode.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gbTP_AdditionalInfo.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbDistance.SuspendLayout()
        Me.gbLocation.SuspendLayout()
        Me.gbPosition.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gbWeight.SuspendLayout()
        Me.gbSex.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 64.04958!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.95041!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label22, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(25, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 17)
        Me.Label22.TabIndex = 66
        Me.Label22.Text = "Peak (keV)"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(172, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 13)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Width (%)"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'TableLayoutPanel41
        '
        Me.TableLayoutPanel41.ColumnCount = 3
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel41.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel41.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel41.Name = "TableLayoutPanel41"
        Me.TableLayoutPanel41.RowCount = 1
        Me.TableLayoutPanel41.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel41.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel41.TabIndex = 0
        '
        'TabPageQRef
        '
        Me.TabPageQRef.Controls.Add(Me.rtfQuickHelp)
        Me.TabPageQRef.Location = New System.Drawing.Point(4, 25)
        Me.TabPageQRef.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageQRef.Name = "TabPageQRef"
        Me.TabPageQRef.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageQRef.Size = New System.Drawing.Size(1257, 813)
        Me.TabPageQRef.TabIndex = 4
        Me.TabPageQRef.Text = "Quick Reference"
        Me.TabPageQRef.UseVisualStyleBackColor = True
        '
        'rtfQuickHelp
        '
        Me.rtfQuickHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtfQuickHelp.Dock = System.Windows.Forms.DockStyle.Top
        Me.rtfQuickHelp.Location = New System.Drawing.Point(4, 4)
        Me.rtfQuickHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.rtfQuickHelp.MinimumSize = New System.Drawing.Size(499, 249)
        Me.rtfQuickHelp.Name = "rtfQuickHelp"
        Me.rtfQuickHelp.ReadOnly = True
        Me.rtfQuickHelp.Size = New System.Drawing.Size(1249, 798)
        Me.rtfQuickHelp.TabIndex = 0
        Me.rtfQuickHelp.Text = ""
        '
        'TabPageEW
        '
        Me.TabPageEW.Controls.Add(Me.Panel7)
        Me.TabPageEW.Location = New System.Drawing.Point(4, 25)
        Me.TabPageEW.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageEW.Name = TAB_EW_NAME
        Me.TabPageEW.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageEW.Size = New System.Drawing.Size(1257, 813)
        Me.TabPageEW.TabIndex = 3
        Me.TabPageEW.Text = "Energy Windows"
        Me.TabPageEW.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.AutoScroll = True
        Me.Panel7.BackColor = System.Drawing.Color.Cornsilk
        Me.Panel7.Controls.Add(Me.cmdEW_Edit)
        Me.Panel7.Controls.Add(Me.cmdEW_Default)
        Me.Panel7.Controls.Add(Me.cmdEW_Save)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Max_A)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Max_A)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Max_A)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Min_A)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Min_A)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Min_A)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Max_C)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Max_C)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Max_C)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Min_C)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Min_C)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Min_C)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Max_P)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Max_P)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Max_P)
        Me.Panel7.Controls.Add(Me.lblEW_BotLabel_Min_P)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_5)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Min_A_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Max_A_Nuc_5)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_5)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Min_C_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Max_C_Nuc_5)
        Me.Panel7.Controls.Add(Me.gbEW)
        Me.Panel7.Controls.Add(Me.lblEW_Title)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_5)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_3)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_4)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Min_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Max_Nuc_5)
        Me.Panel7.Controls.Add(Me.lblEW_Units_Min_P)
        Me.Panel7.Controls.Add(Me.lblEW_TopLabel_Min_P)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_5)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_1)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_6)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_2)
        Me.Panel7.Controls.Add(Me.txtEW_Nuc_4)
        Me.Panel7.Location = New System.Drawing.Point(4, 4)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1244, 799)
        Me.Panel7.TabIndex = 148
        '
        'cmdEW_Edit
        '
        Me.cmdEW_Edit.Enabled = False
        Me.cmdEW_Edit.Location = New System.Drawing.Point(649, 19)
        Me.cmdEW_Edit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEW_Edit.Name = "cmdEW_Edit"
        Me.cmdEW_Edit.Size = New System.Drawing.Size(135, 49)
        Me.cmdEW_Edit.TabIndex = 273
        Me.cmdEW_Edit.Text = "Edit Energy Windows"
        Me.cmdEW_Edit.UseVisualStyleBackColor = True
        '
        'cmdEW_Default
        '
        Me.cmdEW_Default.Enabled = False
        Me.cmdEW_Default.Location = New System.Drawing.Point(966, 19)
        Me.cmdEW_Default.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEW_Default.Name = "cmdEW_Default"
        Me.cmdEW_Default.Size = New System.Drawing.Size(138, 49)
        Me.cmdEW_Default.TabIndex = 272
        Me.cmdEW_Default.Text = "Restore Original"
        Me.cmdEW_Default.UseVisualStyleBackColor = True
        '
        'cmdEW_Save
        '
        Me.cmdEW_Save.Enabled = False
        Me.cmdEW_Save.Location = New System.Drawing.Point(808, 19)
        Me.cmdEW_Save.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEW_Save.Name = "cmdEW_Save"
        Me.cmdEW_Save.Size = New System.Drawing.Size(135, 49)
        Me.cmdEW_Save.TabIndex = 271
        Me.cmdEW_Save.Text = "Save Energy Windows"
        Me.cmdEW_Save.UseVisualStyleBackColor = True
        '
        'lblEW_BotLabel_Max_A
        '
        Me.lblEW_BotLabel_Max_A.Location = New System.Drawing.Point(968, 192)
        Me.lblEW_BotLabel_Max_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Max_A.Name = "lblEW_BotLabel_Max_A"
        Me.lblEW_BotLabel_Max_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Max_A.TabIndex = 270
        Me.lblEW_BotLabel_Max_A.Text = "discriminator"
        Me.lblEW_BotLabel_Max_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_Units_Max_A
        '
        Me.lblEW_Units_Max_A.Location = New System.Drawing.Point(968, 224)
        Me.lblEW_Units_Max_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Max_A.Name = "lblEW_Units_Max_A"
        Me.lblEW_Units_Max_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Max_A.TabIndex = 268
        Me.lblEW_Units_Max_A.Text = "volts"
        Me.lblEW_Units_Max_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Max_A
        '
        Me.lblEW_TopLabel_Max_A.Location = New System.Drawing.Point(968, 176)
        Me.lblEW_TopLabel_Max_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Max_A.Name = "lblEW_TopLabel_Max_A"
        Me.lblEW_TopLabel_Max_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Max_A.TabIndex = 269
        Me.lblEW_TopLabel_Max_A.Text = "Upper level"
        Me.lblEW_TopLabel_Max_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_BotLabel_Min_A
        '
        Me.lblEW_BotLabel_Min_A.Location = New System.Drawing.Point(828, 192)
        Me.lblEW_BotLabel_Min_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Min_A.Name = "lblEW_BotLabel_Min_A"
        Me.lblEW_BotLabel_Min_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Min_A.TabIndex = 267
        Me.lblEW_BotLabel_Min_A.Text = "discriminator"
        Me.lblEW_BotLabel_Min_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_Units_Min_A
        '
        Me.lblEW_Units_Min_A.Location = New System.Drawing.Point(828, 224)
        Me.lblEW_Units_Min_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Min_A.Name = "lblEW_Units_Min_A"
        Me.lblEW_Units_Min_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Min_A.TabIndex = 265
        Me.lblEW_Units_Min_A.Text = "volts"
        Me.lblEW_Units_Min_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Min_A
        '
        Me.lblEW_TopLabel_Min_A.Location = New System.Drawing.Point(828, 176)
        Me.lblEW_TopLabel_Min_A.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Min_A.Name = "lblEW_TopLabel_Min_A"
        Me.lblEW_TopLabel_Min_A.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Min_A.TabIndex = 266
        Me.lblEW_TopLabel_Min_A.Text = "Lower level"
        Me.lblEW_TopLabel_Min_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_BotLabel_Max_C
        '
        Me.lblEW_BotLabel_Max_C.Location = New System.Drawing.Point(662, 192)
        Me.lblEW_BotLabel_Max_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Max_C.Name = "lblEW_BotLabel_Max_C"
        Me.lblEW_BotLabel_Max_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Max_C.TabIndex = 264
        Me.lblEW_BotLabel_Max_C.Text = "discriminator"
        Me.lblEW_BotLabel_Max_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_Units_Max_C
        '
        Me.lblEW_Units_Max_C.Location = New System.Drawing.Point(662, 224)
        Me.lblEW_Units_Max_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Max_C.Name = "lblEW_Units_Max_C"
        Me.lblEW_Units_Max_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Max_C.TabIndex = 262
        Me.lblEW_Units_Max_C.Text = "volts"
        Me.lblEW_Units_Max_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Max_C
        '
        Me.lblEW_TopLabel_Max_C.Location = New System.Drawing.Point(662, 176)
        Me.lblEW_TopLabel_Max_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Max_C.Name = "lblEW_TopLabel_Max_C"
        Me.lblEW_TopLabel_Max_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Max_C.TabIndex = 263
        Me.lblEW_TopLabel_Max_C.Text = "Upper level"
        Me.lblEW_TopLabel_Max_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_BotLabel_Min_C
        '
        Me.lblEW_BotLabel_Min_C.Location = New System.Drawing.Point(522, 192)
        Me.lblEW_BotLabel_Min_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Min_C.Name = "lblEW_BotLabel_Min_C"
        Me.lblEW_BotLabel_Min_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Min_C.TabIndex = 261
        Me.lblEW_BotLabel_Min_C.Text = "discriminator"
        Me.lblEW_BotLabel_Min_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_Units_Min_C
        '
        Me.lblEW_Units_Min_C.Location = New System.Drawing.Point(522, 224)
        Me.lblEW_Units_Min_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Min_C.Name = "lblEW_Units_Min_C"
        Me.lblEW_Units_Min_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Min_C.TabIndex = 259
        Me.lblEW_Units_Min_C.Text = "volts"
        Me.lblEW_Units_Min_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Min_C
        '
        Me.lblEW_TopLabel_Min_C.Location = New System.Drawing.Point(522, 176)
        Me.lblEW_TopLabel_Min_C.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Min_C.Name = "lblEW_TopLabel_Min_C"
        Me.lblEW_TopLabel_Min_C.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Min_C.TabIndex = 260
        Me.lblEW_TopLabel_Min_C.Text = "Lower level"
        Me.lblEW_TopLabel_Min_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_BotLabel_Max_P
        '
        Me.lblEW_BotLabel_Max_P.Location = New System.Drawing.Point(350, 192)
        Me.lblEW_BotLabel_Max_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Max_P.Name = "lblEW_BotLabel_Max_P"
        Me.lblEW_BotLabel_Max_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Max_P.TabIndex = 258
        Me.lblEW_BotLabel_Max_P.Text = "discriminator"
        Me.lblEW_BotLabel_Max_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_Units_Max_P
        '
        Me.lblEW_Units_Max_P.Location = New System.Drawing.Point(350, 224)
        Me.lblEW_Units_Max_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Max_P.Name = "lblEW_Units_Max_P"
        Me.lblEW_Units_Max_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Max_P.TabIndex = 256
        Me.lblEW_Units_Max_P.Text = "volts"
        Me.lblEW_Units_Max_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Max_P
        '
        Me.lblEW_TopLabel_Max_P.Location = New System.Drawing.Point(350, 176)
        Me.lblEW_TopLabel_Max_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Max_P.Name = "lblEW_TopLabel_Max_P"
        Me.lblEW_TopLabel_Max_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Max_P.TabIndex = 257
        Me.lblEW_TopLabel_Max_P.Text = "Upper level"
        Me.lblEW_TopLabel_Max_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_BotLabel_Min_P
        '
        Me.lblEW_BotLabel_Min_P.Location = New System.Drawing.Point(210, 192)
        Me.lblEW_BotLabel_Min_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_BotLabel_Min_P.Name = "lblEW_BotLabel_Min_P"
        Me.lblEW_BotLabel_Min_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_BotLabel_Min_P.TabIndex = 255
        Me.lblEW_BotLabel_Min_P.Text = "discriminator"
        Me.lblEW_BotLabel_Min_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEW_Min_A_Nuc_5
        '
        Me.txtEW_Min_A_Nuc_5.Enabled = False
        Me.txtEW_Min_A_Nuc_5.Location = New System.Drawing.Point(829, 346)
        Me.txtEW_Min_A_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_5.MaxLength = 12
        Me.txtEW_Min_A_Nuc_5.Name = "txtEW_Min_A_Nuc_5"
        Me.txtEW_Min_A_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_5.TabIndex = 246
        Me.txtEW_Min_A_Nuc_5.Tag = "EW"
        Me.txtEW_Min_A_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_A_Nuc_5.Visible = False
        '
        'txtEW_Min_A_Nuc_6
        '
        Me.txtEW_Min_A_Nuc_6.Enabled = False
        Me.txtEW_Min_A_Nuc_6.Location = New System.Drawing.Point(829, 378)
        Me.txtEW_Min_A_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_6.MaxLength = 12
        Me.txtEW_Min_A_Nuc_6.Name = "txtEW_Min_A_Nuc_6"
        Me.txtEW_Min_A_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_6.TabIndex = 247
        Me.txtEW_Min_A_Nuc_6.Tag = "EW"
        Me.txtEW_Min_A_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_A_Nuc_6.Visible = False
        '
        'txtEW_Max_A_Nuc_1
        '
        Me.txtEW_Max_A_Nuc_1.Enabled = False
        Me.txtEW_Max_A_Nuc_1.Location = New System.Drawing.Point(970, 256)
        Me.txtEW_Max_A_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_1.MaxLength = 12
        Me.txtEW_Max_A_Nuc_1.Name = "txtEW_Max_A_Nuc_1"
        Me.txtEW_Max_A_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_1.TabIndex = 254
        Me.txtEW_Max_A_Nuc_1.Tag = "EW"
        Me.txtEW_Max_A_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Min_A_Nuc_4
        '
        Me.txtEW_Min_A_Nuc_4.Enabled = False
        Me.txtEW_Min_A_Nuc_4.Location = New System.Drawing.Point(829, 318)
        Me.txtEW_Min_A_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_4.MaxLength = 12
        Me.txtEW_Min_A_Nuc_4.Name = "txtEW_Min_A_Nuc_4"
        Me.txtEW_Min_A_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_4.TabIndex = 245
        Me.txtEW_Min_A_Nuc_4.Tag = "EW"
        Me.txtEW_Min_A_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_A_Nuc_4.Visible = False
        '
        'txtEW_Max_A_Nuc_2
        '
        Me.txtEW_Max_A_Nuc_2.Enabled = False
        Me.txtEW_Max_A_Nuc_2.Location = New System.Drawing.Point(970, 410)
        Me.txtEW_Max_A_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_2.MaxLength = 12
        Me.txtEW_Max_A_Nuc_2.Name = "txtEW_Max_A_Nuc_2"
        Me.txtEW_Max_A_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_2.TabIndex = 249
        Me.txtEW_Max_A_Nuc_2.Tag = "EW"
        Me.txtEW_Max_A_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_A_Nuc_2.Visible = False
        '
        'txtEW_Min_A_Nuc_3
        '
        Me.txtEW_Min_A_Nuc_3.Enabled = False
        Me.txtEW_Min_A_Nuc_3.Location = New System.Drawing.Point(829, 289)
        Me.txtEW_Min_A_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_3.MaxLength = 12
        Me.txtEW_Min_A_Nuc_3.Name = "txtEW_Min_A_Nuc_3"
        Me.txtEW_Min_A_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_3.TabIndex = 244
        Me.txtEW_Min_A_Nuc_3.Tag = "EW"
        Me.txtEW_Min_A_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_A_Nuc_3.Visible = False
        '
        'txtEW_Max_A_Nuc_3
        '
        Me.txtEW_Max_A_Nuc_3.Enabled = False
        Me.txtEW_Max_A_Nuc_3.Location = New System.Drawing.Point(970, 289)
        Me.txtEW_Max_A_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_3.MaxLength = 12
        Me.txtEW_Max_A_Nuc_3.Name = "txtEW_Max_A_Nuc_3"
        Me.txtEW_Max_A_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_3.TabIndex = 250
        Me.txtEW_Max_A_Nuc_3.Tag = "EW"
        Me.txtEW_Max_A_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_A_Nuc_3.Visible = False
        '
        'txtEW_Max_A_Nuc_4
        '
        Me.txtEW_Max_A_Nuc_4.Enabled = False
        Me.txtEW_Max_A_Nuc_4.Location = New System.Drawing.Point(970, 318)
        Me.txtEW_Max_A_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_4.MaxLength = 12
        Me.txtEW_Max_A_Nuc_4.Name = "txtEW_Max_A_Nuc_4"
        Me.txtEW_Max_A_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_4.TabIndex = 251
        Me.txtEW_Max_A_Nuc_4.Tag = "EW"
        Me.txtEW_Max_A_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_A_Nuc_4.Visible = False
        '
        'txtEW_Min_A_Nuc_2
        '
        Me.txtEW_Min_A_Nuc_2.Enabled = False
        Me.txtEW_Min_A_Nuc_2.Location = New System.Drawing.Point(829, 410)
        Me.txtEW_Min_A_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_2.MaxLength = 12
        Me.txtEW_Min_A_Nuc_2.Name = "txtEW_Min_A_Nuc_2"
        Me.txtEW_Min_A_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_2.TabIndex = 243
        Me.txtEW_Min_A_Nuc_2.Tag = "EW"
        Me.txtEW_Min_A_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_A_Nuc_2.Visible = False
        '
        'txtEW_Max_A_Nuc_6
        '
        Me.txtEW_Max_A_Nuc_6.Enabled = False
        Me.txtEW_Max_A_Nuc_6.Location = New System.Drawing.Point(970, 378)
        Me.txtEW_Max_A_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_6.MaxLength = 12
        Me.txtEW_Max_A_Nuc_6.Name = "txtEW_Max_A_Nuc_6"
        Me.txtEW_Max_A_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_6.TabIndex = 253
        Me.txtEW_Max_A_Nuc_6.Tag = "EW"
        Me.txtEW_Max_A_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_A_Nuc_6.Visible = False
        '
        'txtEW_Min_A_Nuc_1
        '
        Me.txtEW_Min_A_Nuc_1.Enabled = False
        Me.txtEW_Min_A_Nuc_1.Location = New System.Drawing.Point(829, 256)
        Me.txtEW_Min_A_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_A_Nuc_1.MaxLength = 12
        Me.txtEW_Min_A_Nuc_1.Name = "txtEW_Min_A_Nuc_1"
        Me.txtEW_Min_A_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_A_Nuc_1.TabIndex = 248
        Me.txtEW_Min_A_Nuc_1.Tag = "EW"
        Me.txtEW_Min_A_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Max_A_Nuc_5
        '
        Me.txtEW_Max_A_Nuc_5.Enabled = False
        Me.txtEW_Max_A_Nuc_5.Location = New System.Drawing.Point(970, 346)
        Me.txtEW_Max_A_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_A_Nuc_5.MaxLength = 12
        Me.txtEW_Max_A_Nuc_5.Name = "txtEW_Max_A_Nuc_5"
        Me.txtEW_Max_A_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_A_Nuc_5.TabIndex = 252
        Me.txtEW_Max_A_Nuc_5.Tag = "EW"
        Me.txtEW_Max_A_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_A_Nuc_5.Visible = False
        '
        'txtEW_Min_C_Nuc_5
        '
        Me.txtEW_Min_C_Nuc_5.Enabled = False
        Me.txtEW_Min_C_Nuc_5.Location = New System.Drawing.Point(519, 346)
        Me.txtEW_Min_C_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_5.MaxLength = 12
        Me.txtEW_Min_C_Nuc_5.Name = "txtEW_Min_C_Nuc_5"
        Me.txtEW_Min_C_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_5.TabIndex = 234
        Me.txtEW_Min_C_Nuc_5.Tag = "EW"
        Me.txtEW_Min_C_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_C_Nuc_5.Visible = False
        '
        'txtEW_Min_C_Nuc_6
        '
        Me.txtEW_Min_C_Nuc_6.Enabled = False
        Me.txtEW_Min_C_Nuc_6.Location = New System.Drawing.Point(519, 378)
        Me.txtEW_Min_C_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_6.MaxLength = 12
        Me.txtEW_Min_C_Nuc_6.Name = "txtEW_Min_C_Nuc_6"
        Me.txtEW_Min_C_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_6.TabIndex = 235
        Me.txtEW_Min_C_Nuc_6.Tag = "EW"
        Me.txtEW_Min_C_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_C_Nuc_6.Visible = False
        '
        'txtEW_Max_C_Nuc_1
        '
        Me.txtEW_Max_C_Nuc_1.Enabled = False
        Me.txtEW_Max_C_Nuc_1.Location = New System.Drawing.Point(664, 256)
        Me.txtEW_Max_C_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_1.MaxLength = 12
        Me.txtEW_Max_C_Nuc_1.Name = "txtEW_Max_C_Nuc_1"
        Me.txtEW_Max_C_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_1.TabIndex = 242
        Me.txtEW_Max_C_Nuc_1.Tag = "EW"
        Me.txtEW_Max_C_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Min_C_Nuc_4
        '
        Me.txtEW_Min_C_Nuc_4.Enabled = False
        Me.txtEW_Min_C_Nuc_4.Location = New System.Drawing.Point(519, 318)
        Me.txtEW_Min_C_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_4.MaxLength = 12
        Me.txtEW_Min_C_Nuc_4.Name = "txtEW_Min_C_Nuc_4"
        Me.txtEW_Min_C_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_4.TabIndex = 233
        Me.txtEW_Min_C_Nuc_4.Tag = "EW"
        Me.txtEW_Min_C_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_C_Nuc_4.Visible = False
        '
        'txtEW_Max_C_Nuc_2
        '
        Me.txtEW_Max_C_Nuc_2.Enabled = False
        Me.txtEW_Max_C_Nuc_2.Location = New System.Drawing.Point(664, 410)
        Me.txtEW_Max_C_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_2.MaxLength = 12
        Me.txtEW_Max_C_Nuc_2.Name = "txtEW_Max_C_Nuc_2"
        Me.txtEW_Max_C_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_2.TabIndex = 237
        Me.txtEW_Max_C_Nuc_2.Tag = "EW"
        Me.txtEW_Max_C_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_C_Nuc_2.Visible = False
        '
        'txtEW_Min_C_Nuc_3
        '
        Me.txtEW_Min_C_Nuc_3.Enabled = False
        Me.txtEW_Min_C_Nuc_3.Location = New System.Drawing.Point(519, 289)
        Me.txtEW_Min_C_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_3.MaxLength = 12
        Me.txtEW_Min_C_Nuc_3.Name = "txtEW_Min_C_Nuc_3"
        Me.txtEW_Min_C_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_3.TabIndex = 232
        Me.txtEW_Min_C_Nuc_3.Tag = "EW"
        Me.txtEW_Min_C_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_C_Nuc_3.Visible = False
        '
        'txtEW_Max_C_Nuc_3
        '
        Me.txtEW_Max_C_Nuc_3.Enabled = False
        Me.txtEW_Max_C_Nuc_3.Location = New System.Drawing.Point(664, 289)
        Me.txtEW_Max_C_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_3.MaxLength = 12
        Me.txtEW_Max_C_Nuc_3.Name = "txtEW_Max_C_Nuc_3"
        Me.txtEW_Max_C_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_3.TabIndex = 238
        Me.txtEW_Max_C_Nuc_3.Tag = "EW"
        Me.txtEW_Max_C_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_C_Nuc_3.Visible = False
        '
        'txtEW_Max_C_Nuc_4
        '
        Me.txtEW_Max_C_Nuc_4.Enabled = False
        Me.txtEW_Max_C_Nuc_4.Location = New System.Drawing.Point(664, 318)
        Me.txtEW_Max_C_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_4.MaxLength = 12
        Me.txtEW_Max_C_Nuc_4.Name = "txtEW_Max_C_Nuc_4"
        Me.txtEW_Max_C_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_4.TabIndex = 239
        Me.txtEW_Max_C_Nuc_4.Tag = "EW"
        Me.txtEW_Max_C_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_C_Nuc_4.Visible = False
        '
        'txtEW_Min_C_Nuc_2
        '
        Me.txtEW_Min_C_Nuc_2.Enabled = False
        Me.txtEW_Min_C_Nuc_2.Location = New System.Drawing.Point(519, 410)
        Me.txtEW_Min_C_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_2.MaxLength = 12
        Me.txtEW_Min_C_Nuc_2.Name = "txtEW_Min_C_Nuc_2"
        Me.txtEW_Min_C_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_2.TabIndex = 231
        Me.txtEW_Min_C_Nuc_2.Tag = "EW"
        Me.txtEW_Min_C_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_C_Nuc_2.Visible = False
        '
        'txtEW_Max_C_Nuc_6
        '
        Me.txtEW_Max_C_Nuc_6.Enabled = False
        Me.txtEW_Max_C_Nuc_6.Location = New System.Drawing.Point(664, 378)
        Me.txtEW_Max_C_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_6.MaxLength = 12
        Me.txtEW_Max_C_Nuc_6.Name = "txtEW_Max_C_Nuc_6"
        Me.txtEW_Max_C_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_6.TabIndex = 241
        Me.txtEW_Max_C_Nuc_6.Tag = "EW"
        Me.txtEW_Max_C_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_C_Nuc_6.Visible = False
        '
        'txtEW_Min_C_Nuc_1
        '
        Me.txtEW_Min_C_Nuc_1.Enabled = False
        Me.txtEW_Min_C_Nuc_1.Location = New System.Drawing.Point(519, 256)
        Me.txtEW_Min_C_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_C_Nuc_1.MaxLength = 12
        Me.txtEW_Min_C_Nuc_1.Name = "txtEW_Min_C_Nuc_1"
        Me.txtEW_Min_C_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_C_Nuc_1.TabIndex = 236
        Me.txtEW_Min_C_Nuc_1.Tag = "EW"
        Me.txtEW_Min_C_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Max_C_Nuc_5
        '
        Me.txtEW_Max_C_Nuc_5.Enabled = False
        Me.txtEW_Max_C_Nuc_5.Location = New System.Drawing.Point(664, 346)
        Me.txtEW_Max_C_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_C_Nuc_5.MaxLength = 12
        Me.txtEW_Max_C_Nuc_5.Name = "txtEW_Max_C_Nuc_5"
        Me.txtEW_Max_C_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_C_Nuc_5.TabIndex = 240
        Me.txtEW_Max_C_Nuc_5.Tag = "EW"
        Me.txtEW_Max_C_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_C_Nuc_5.Visible = False
        '
        'gbEW
        '
        Me.gbEW.Controls.Add(Me.rbEW_A)
        Me.gbEW.Controls.Add(Me.rbEW_P)
        Me.gbEW.Controls.Add(Me.rbEW_C)
        Me.gbEW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbEW.Location = New System.Drawing.Point(214, 98)
        Me.gbEW.Margin = New System.Windows.Forms.Padding(4)
        Me.gbEW.Name = "gbEW"
        Me.gbEW.Padding = New System.Windows.Forms.Padding(4)
        Me.gbEW.Size = New System.Drawing.Size(890, 60)
        Me.gbEW.TabIndex = 230
        Me.gbEW.TabStop = False
        '
        'rbEW_A
        '
        Me.rbEW_A.AutoSize = True
        Me.rbEW_A.Location = New System.Drawing.Point(699, 24)
        Me.rbEW_A.Margin = New System.Windows.Forms.Padding(4)
        Me.rbEW_A.Name = "rbEW_A"
        Me.rbEW_A.Size = New System.Drawing.Size(86, 21)
        Me.rbEW_A.TabIndex = 17
        Me.rbEW_A.Text = "Alternate"
        Me.rbEW_A.UseVisualStyleBackColor = True
        '
        'rbEW_P
        '
        Me.rbEW_P.AutoSize = True
        Me.rbEW_P.Location = New System.Drawing.Point(104, 24)
        Me.rbEW_P.Margin = New System.Windows.Forms.Padding(4)
        Me.rbEW_P.Name = "rbEW_P"
        Me.rbEW_P.Size = New System.Drawing.Size(74, 21)
        Me.rbEW_P.TabIndex = 9
        Me.rbEW_P.Text = "Default"
        Me.rbEW_P.UseVisualStyleBackColor = True
        '
        'rbEW_C
        '
        Me.rbEW_C.AutoSize = True
        Me.rbEW_C.Location = New System.Drawing.Point(401, 24)
        Me.rbEW_C.Margin = New System.Windows.Forms.Padding(4)
        Me.rbEW_C.Name = "rbEW_C"
        Me.rbEW_C.Size = New System.Drawing.Size(76, 21)
        Me.rbEW_C.TabIndex = 16
        Me.rbEW_C.Text = "Custom"
        Me.rbEW_C.UseVisualStyleBackColor = True
        '
        'lblEW_Title
        '
        Me.lblEW_Title.AutoSize = True
        Me.lblEW_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEW_Title.Location = New System.Drawing.Point(60, 52)
        Me.lblEW_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Title.Name = "lblEW_Title"
        Me.lblEW_Title.Size = New System.Drawing.Size(194, 29)
        Me.lblEW_Title.TabIndex = 216
        Me.lblEW_Title.Text = "Energy Windows"
        '
        'txtEW_Nuc_3
        '
        Me.txtEW_Nuc_3.Enabled = False
        Me.txtEW_Nuc_3.Location = New System.Drawing.Point(65, 289)
        Me.txtEW_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_3.MaxLength = 12
        Me.txtEW_Nuc_3.Name = "txtEW_Nuc_3"
        Me.txtEW_Nuc_3.ReadOnly = True
        Me.txtEW_Nuc_3.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_3.TabIndex = 218
        Me.txtEW_Nuc_3.Tag = "EW"
        Me.txtEW_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Nuc_3.Visible = False
        '
        'txtEW_Min_Nuc_5
        '
        Me.txtEW_Min_Nuc_5.Enabled = False
        Me.txtEW_Min_Nuc_5.Location = New System.Drawing.Point(211, 346)
        Me.txtEW_Min_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_5.MaxLength = 12
        Me.txtEW_Min_Nuc_5.Name = "txtEW_Min_Nuc_5"
        Me.txtEW_Min_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_5.TabIndex = 213
        Me.txtEW_Min_Nuc_5.Tag = "EW"
        Me.txtEW_Min_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_Nuc_5.Visible = False
        '
        'txtEW_Min_Nuc_6
        '
        Me.txtEW_Min_Nuc_6.Enabled = False
        Me.txtEW_Min_Nuc_6.Location = New System.Drawing.Point(211, 378)
        Me.txtEW_Min_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_6.MaxLength = 12
        Me.txtEW_Min_Nuc_6.Name = "txtEW_Min_Nuc_6"
        Me.txtEW_Min_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_6.TabIndex = 214
        Me.txtEW_Min_Nuc_6.Tag = "EW"
        Me.txtEW_Min_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_Nuc_6.Visible = False
        '
        'txtEW_Max_Nuc_1
        '
        Me.txtEW_Max_Nuc_1.Enabled = False
        Me.txtEW_Max_Nuc_1.Location = New System.Drawing.Point(352, 256)
        Me.txtEW_Max_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_1.MaxLength = 12
        Me.txtEW_Max_Nuc_1.Name = "txtEW_Max_Nuc_1"
        Me.txtEW_Max_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_1.TabIndex = 229
        Me.txtEW_Max_Nuc_1.Tag = "EW"
        Me.txtEW_Max_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Min_Nuc_4
        '
        Me.txtEW_Min_Nuc_4.Enabled = False
        Me.txtEW_Min_Nuc_4.Location = New System.Drawing.Point(211, 318)
        Me.txtEW_Min_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_4.MaxLength = 12
        Me.txtEW_Min_Nuc_4.Name = "txtEW_Min_Nuc_4"
        Me.txtEW_Min_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_4.TabIndex = 212
        Me.txtEW_Min_Nuc_4.Tag = "EW"
        Me.txtEW_Min_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_Nuc_4.Visible = False
        '
        'txtEW_Max_Nuc_2
        '
        Me.txtEW_Max_Nuc_2.Enabled = False
        Me.txtEW_Max_Nuc_2.Location = New System.Drawing.Point(352, 410)
        Me.txtEW_Max_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_2.MaxLength = 12
        Me.txtEW_Max_Nuc_2.Name = "txtEW_Max_Nuc_2"
        Me.txtEW_Max_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_2.TabIndex = 224
        Me.txtEW_Max_Nuc_2.Tag = "EW"
        Me.txtEW_Max_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_Nuc_2.Visible = False
        '
        'txtEW_Min_Nuc_3
        '
        Me.txtEW_Min_Nuc_3.Enabled = False
        Me.txtEW_Min_Nuc_3.Location = New System.Drawing.Point(211, 289)
        Me.txtEW_Min_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_3.MaxLength = 12
        Me.txtEW_Min_Nuc_3.Name = "txtEW_Min_Nuc_3"
        Me.txtEW_Min_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_3.TabIndex = 211
        Me.txtEW_Min_Nuc_3.Tag = "EW"
        Me.txtEW_Min_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_Nuc_3.Visible = False
        '
        'txtEW_Max_Nuc_3
        '
        Me.txtEW_Max_Nuc_3.Enabled = False
        Me.txtEW_Max_Nuc_3.Location = New System.Drawing.Point(352, 289)
        Me.txtEW_Max_Nuc_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_3.MaxLength = 12
        Me.txtEW_Max_Nuc_3.Name = "txtEW_Max_Nuc_3"
        Me.txtEW_Max_Nuc_3.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_3.TabIndex = 225
        Me.txtEW_Max_Nuc_3.Tag = "EW"
        Me.txtEW_Max_Nuc_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_Nuc_3.Visible = False
        '
        'txtEW_Max_Nuc_4
        '
        Me.txtEW_Max_Nuc_4.Enabled = False
        Me.txtEW_Max_Nuc_4.Location = New System.Drawing.Point(352, 318)
        Me.txtEW_Max_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_4.MaxLength = 12
        Me.txtEW_Max_Nuc_4.Name = "txtEW_Max_Nuc_4"
        Me.txtEW_Max_Nuc_4.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_4.TabIndex = 226
        Me.txtEW_Max_Nuc_4.Tag = "EW"
        Me.txtEW_Max_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_Nuc_4.Visible = False
        '
        'txtEW_Min_Nuc_2
        '
        Me.txtEW_Min_Nuc_2.Enabled = False
        Me.txtEW_Min_Nuc_2.Location = New System.Drawing.Point(211, 410)
        Me.txtEW_Min_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_2.MaxLength = 12
        Me.txtEW_Min_Nuc_2.Name = "txtEW_Min_Nuc_2"
        Me.txtEW_Min_Nuc_2.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_2.TabIndex = 210
        Me.txtEW_Min_Nuc_2.Tag = "EW"
        Me.txtEW_Min_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Min_Nuc_2.Visible = False
        '
        'txtEW_Max_Nuc_6
        '
        Me.txtEW_Max_Nuc_6.Enabled = False
        Me.txtEW_Max_Nuc_6.Location = New System.Drawing.Point(352, 378)
        Me.txtEW_Max_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_6.MaxLength = 12
        Me.txtEW_Max_Nuc_6.Name = "txtEW_Max_Nuc_6"
        Me.txtEW_Max_Nuc_6.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_6.TabIndex = 228
        Me.txtEW_Max_Nuc_6.Tag = "EW"
        Me.txtEW_Max_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_Nuc_6.Visible = False
        '
        'txtEW_Min_Nuc_1
        '
        Me.txtEW_Min_Nuc_1.Enabled = False
        Me.txtEW_Min_Nuc_1.Location = New System.Drawing.Point(211, 256)
        Me.txtEW_Min_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Min_Nuc_1.MaxLength = 12
        Me.txtEW_Min_Nuc_1.Name = "txtEW_Min_Nuc_1"
        Me.txtEW_Min_Nuc_1.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Min_Nuc_1.TabIndex = 215
        Me.txtEW_Min_Nuc_1.Tag = "EW"
        Me.txtEW_Min_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Max_Nuc_5
        '
        Me.txtEW_Max_Nuc_5.Enabled = False
        Me.txtEW_Max_Nuc_5.Location = New System.Drawing.Point(352, 346)
        Me.txtEW_Max_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Max_Nuc_5.MaxLength = 12
        Me.txtEW_Max_Nuc_5.Name = "txtEW_Max_Nuc_5"
        Me.txtEW_Max_Nuc_5.Size = New System.Drawing.Size(133, 22)
        Me.txtEW_Max_Nuc_5.TabIndex = 227
        Me.txtEW_Max_Nuc_5.Tag = "EW"
        Me.txtEW_Max_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Max_Nuc_5.Visible = False
        '
        'lblEW_Units_Min_P
        '
        Me.lblEW_Units_Min_P.Location = New System.Drawing.Point(210, 224)
        Me.lblEW_Units_Min_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_Units_Min_P.Name = "lblEW_Units_Min_P"
        Me.lblEW_Units_Min_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_Units_Min_P.TabIndex = 209
        Me.lblEW_Units_Min_P.Text = "volts"
        Me.lblEW_Units_Min_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEW_TopLabel_Min_P
        '
        Me.lblEW_TopLabel_Min_P.Location = New System.Drawing.Point(210, 176)
        Me.lblEW_TopLabel_Min_P.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEW_TopLabel_Min_P.Name = "lblEW_TopLabel_Min_P"
        Me.lblEW_TopLabel_Min_P.Size = New System.Drawing.Size(136, 16)
        Me.lblEW_TopLabel_Min_P.TabIndex = 223
        Me.lblEW_TopLabel_Min_P.Text = "Lower level"
        Me.lblEW_TopLabel_Min_P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEW_Nuc_5
        '
        Me.txtEW_Nuc_5.Enabled = False
        Me.txtEW_Nuc_5.Location = New System.Drawing.Point(65, 346)
        Me.txtEW_Nuc_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_5.MaxLength = 12
        Me.txtEW_Nuc_5.Name = "txtEW_Nuc_5"
        Me.txtEW_Nuc_5.ReadOnly = True
        Me.txtEW_Nuc_5.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_5.TabIndex = 220
        Me.txtEW_Nuc_5.Tag = "EW"
        Me.txtEW_Nuc_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Nuc_5.Visible = False
        '
        'txtEW_Nuc_1
        '
        Me.txtEW_Nuc_1.Enabled = False
        Me.txtEW_Nuc_1.Location = New System.Drawing.Point(65, 256)
        Me.txtEW_Nuc_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_1.MaxLength = 12
        Me.txtEW_Nuc_1.Name = "txtEW_Nuc_1"
        Me.txtEW_Nuc_1.ReadOnly = True
        Me.txtEW_Nuc_1.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_1.TabIndex = 222
        Me.txtEW_Nuc_1.Tag = "EW"
        Me.txtEW_Nuc_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEW_Nuc_6
        '
        Me.txtEW_Nuc_6.Enabled = False
        Me.txtEW_Nuc_6.Location = New System.Drawing.Point(65, 378)
        Me.txtEW_Nuc_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_6.MaxLength = 12
        Me.txtEW_Nuc_6.Name = "txtEW_Nuc_6"
        Me.txtEW_Nuc_6.ReadOnly = True
        Me.txtEW_Nuc_6.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_6.TabIndex = 221
        Me.txtEW_Nuc_6.Tag = "EW"
        Me.txtEW_Nuc_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Nuc_6.Visible = False
        '
        'txtEW_Nuc_2
        '
        Me.txtEW_Nuc_2.Enabled = False
        Me.txtEW_Nuc_2.Location = New System.Drawing.Point(65, 410)
        Me.txtEW_Nuc_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_2.MaxLength = 12
        Me.txtEW_Nuc_2.Name = "txtEW_Nuc_2"
        Me.txtEW_Nuc_2.ReadOnly = True
        Me.txtEW_Nuc_2.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_2.TabIndex = 217
        Me.txtEW_Nuc_2.Tag = "EW"
        Me.txtEW_Nuc_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Nuc_2.Visible = False
        '
        'txtEW_Nuc_4
        '
        Me.txtEW_Nuc_4.Enabled = False
        Me.txtEW_Nuc_4.Location = New System.Drawing.Point(65, 318)
        Me.txtEW_Nuc_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEW_Nuc_4.MaxLength = 12
        Me.txtEW_Nuc_4.Name = "txtEW_Nuc_4"
        Me.txtEW_Nuc_4.ReadOnly = True
        Me.txtEW_Nuc_4.Size = New System.Drawing.Size(122, 22)
        Me.txtEW_Nuc_4.TabIndex = 219
        Me.txtEW_Nuc_4.Tag = "EW"
        Me.txtEW_Nuc_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEW_Nuc_4.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageMain)
        Me.TabControl1.Controls.Add(Me.TabPageEW)
        Me.TabControl1.Controls.Add(Me.TabPageQRef)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1265, 842)
        Me.TabControl1.TabIndex = 34
        '
        'TabPageMain
        '
        Me.TabPageMain.Controls.Add(Me.lblPath)
        Me.TabPageMain.Controls.Add(Me.lblVersion)
        Me.TabPageMain.Controls.Add(Me.Panel6)
        Me.TabPageMain.Controls.Add(Me.Panel5)
        Me.TabPageMain.Controls.Add(Me.Panel1)
        Me.TabPageMain.Controls.Add(Me.Panel3)
        Me.TabPageMain.Controls.Add(Me.Panel4)
        Me.TabPageMain.Location = New System.Drawing.Point(4, 25)
        Me.TabPageMain.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageMain.Name = "TabPageMain"
        Me.TabPageMain.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageMain.Size = New System.Drawing.Size(1257, 813)
        Me.TabPageMain.TabIndex = 5
        Me.TabPageMain.Text = "Client"
        Me.TabPageMain.UseVisualStyleBackColor = True
        '
        'lblPath
        '
        Me.lblPath.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblPath.Location = New System.Drawing.Point(9, 779)
        Me.lblPath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(826, 26)
        Me.lblPath.TabIndex = 75
        Me.lblPath.Text = "ICAT Version Number"
        '
        'lblVersion
        '
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblVersion.Location = New System.Drawing.Point(1055, 779)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(176, 26)
        Me.lblVersion.TabIndex = 73
        Me.lblVersion.Text = "ICAT Version Number"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtNotes)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Location = New System.Drawing.Point(8, 679)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1236, 96)
        Me.Panel6.TabIndex = 71
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(119, 18)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(1103, 64)
        Me.txtNotes.TabIndex = 52
        Me.txtNotes.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Notes (optional)"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmdResetIncident)
        Me.Panel5.Controls.Add(Me.gbIsotope)
        Me.Panel5.Controls.Add(Me.gbLung)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.dtExposureTime)
        Me.Panel5.Controls.Add(Me.lblPathway)
        Me.Panel5.Controls.Add(Me.dtExposureDate)
        Me.Panel5.Controls.Add(Me.gbIntakeMode)
        Me.Panel5.Location = New System.Drawing.Point(591, 294)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(652, 377)
        Me.Panel5.TabIndex = 70
        '
        'cmdResetIncident
        '
        Me.cmdResetIncident.Location = New System.Drawing.Point(429, 19)
        Me.cmdResetIncident.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdResetIncident.Name = "cmdResetIncident"
        Me.cmdResetIncident.Size = New System.Drawing.Size(192, 50)
        Me.cmdResetIncident.TabIndex = 54
        Me.cmdResetIncident.Text = "Clear Incident Data"
        Me.cmdResetIncident.UseVisualStyleBackColor = True
        '
        'gbIsotope
        '
        Me.gbIsotope.Controls.Add(Me.rbCs137)
        Me.gbIsotope.Controls.Add(Me.rbIr192)
        Me.gbIsotope.Controls.Add(Me.rbI131)
        Me.gbIsotope.Controls.Add(Me.rbCo60)
        Me.gbIsotope.Controls.Add(Me.rbSr90)
        Me.gbIsotope.Location = New System.Drawing.Point(12, 174)
        Me.gbIsotope.Margin = New System.Windows.Forms.Padding(4)
        Me.gbIsotope.Name = "gbIsotope"
        Me.gbIsotope.Padding = New System.Windows.Forms.Padding(4)
        Me.gbIsotope.Size = New System.Drawing.Size(174, 190)
        Me.gbIsotope.TabIndex = 50
        Me.gbIsotope.TabStop = False
        Me.gbIsotope.Text = "Principal radionuclide"
        '
        'rbCs137
        '
        Me.rbCs137.AutoSize = True
        Me.rbCs137.Location = New System.Drawing.Point(31, 92)
        Me.rbCs137.Margin = New System.Windows.Forms.Padding(4)
        Me.rbCs137.Name = "rbCs137"
        Me.rbCs137.Size = New System.Drawing.Size(74, 21)
        Me.rbCs137.TabIndex = 19
        Me.rbCs137.Text = "Cs-137"
        Me.rbCs137.UseVisualStyleBackColor = True
        '
        'rbIr192
        '
        Me.rbIr192.AutoSize = True
        Me.rbIr192.Location = New System.Drawing.Point(31, 124)
        Me.rbIr192.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIr192.Name = "rbIr192"
        Me.rbIr192.Size = New System.Drawing.Size(66, 21)
        Me.rbIr192.TabIndex = 17
        Me.rbIr192.Text = "Ir-192"
        Me.rbIr192.UseVisualStyleBackColor = True
        '
        'rbI131
        '
        Me.rbI131.AutoSize = True
        Me.rbI131.Location = New System.Drawing.Point(31, 60)
        Me.rbI131.Margin = New System.Windows.Forms.Padding(4)
        Me.rbI131.Name = "rbI131"
        Me.rbI131.Size = New System.Drawing.Size(61, 21)
        Me.rbI131.TabIndex = 16
        Me.rbI131.Text = "I-131"
        Me.rbI131.UseVisualStyleBackColor = True
        '
        'rbCo60
        '
        Me.rbCo60.AutoSize = True
        Me.rbCo60.Location = New System.Drawing.Point(31, 28)
        Me.rbCo60.Margin = New System.Windows.Forms.Padding(4)
        Me.rbCo60.Name = "rbCo60"
        Me.rbCo60.Size = New System.Drawing.Size(67, 21)
        Me.rbCo60.TabIndex = 9
        Me.rbCo60.Text = "Co-60"
        Me.rbCo60.UseVisualStyleBackColor = True
        '
        'rbSr90
        '
        Me.rbSr90.AutoSize = True
        Me.rbSr90.Enabled = False
        Me.rbSr90.ForeColor = System.Drawing.Color.DarkGray
        Me.rbSr90.Location = New System.Drawing.Point(31, 156)
        Me.rbSr90.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSr90.Name = "rbSr90"
        Me.rbSr90.Size = New System.Drawing.Size(64, 21)
        Me.rbSr90.TabIndex = 15
        Me.rbSr90.Text = "Sr-90"
        Me.rbSr90.UseVisualStyleBackColor = True
        '
        'gbLung
        '
        Me.gbLung.Controls.Add(Me.rbLung3)
        Me.gbLung.Controls.Add(Me.rbLung1)
        Me.gbLung.Controls.Add(Me.rbLung2)
        Me.gbLung.Location = New System.Drawing.Point(194, 174)
        Me.gbLung.Margin = New System.Windows.Forms.Padding(4)
        Me.gbLung.Name = "gbLung"
        Me.gbLung.Padding = New System.Windows.Forms.Padding(4)
        Me.gbLung.Size = New System.Drawing.Size(331, 190)
        Me.gbLung.TabIndex = 49
        Me.gbLung.TabStop = False
        Me.gbLung.Text = "Lung absorption type"
        Me.gbLung.Visible = False
        '
        'rbLung3
        '
        Me.rbLung3.AutoSize = True
        Me.rbLung3.Location = New System.Drawing.Point(29, 108)
        Me.rbLung3.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLung3.Name = "rbLung3"
        Me.rbLung3.Size = New System.Drawing.Size(194, 21)
        Me.rbLung3.TabIndex = 16
        Me.rbLung3.Text = "S - Oxides and hydroxides"
        Me.rbLung3.UseVisualStyleBackColor = True
        '
        'rbLung1
        '
        Me.rbLung1.AutoSize = True
        Me.rbLung1.Location = New System.Drawing.Point(29, 42)
        Me.rbLung1.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLung1.Name = "rbLung1"
        Me.rbLung1.Size = New System.Drawing.Size(204, 21)
        Me.rbLung1.TabIndex = 9
        Me.rbLung1.Text = "M - Unspecified compounds"
        Me.rbLung1.UseVisualStyleBackColor = True
        '
        'rbLung2
        '
        Me.rbLung2.AutoSize = True
        Me.rbLung2.Location = New System.Drawing.Point(29, 75)
        Me.rbLung2.Margin = New System.Windows.Forms.Padding(4)
        Me.rbLung2.Name = "rbLung2"
        Me.rbLung2.Size = New System.Drawing.Size(302, 21)
        Me.rbLung2.TabIndex = 15
        Me.rbLung2.Text = "S - Oxides, hydroxides, halides and nitrates"
        Me.rbLung2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(348, 105)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 17)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Time"
        '
        'dtExposureTime
        '
        Me.dtExposureTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtExposureTime.Location = New System.Drawing.Point(355, 125)
        Me.dtExposureTime.Margin = New System.Windows.Forms.Padding(4)
        Me.dtExposureTime.Name = "dtExposureTime"
        Me.dtExposureTime.ShowUpDown = True
        Me.dtExposureTime.Size = New System.Drawing.Size(119, 22)
        Me.dtExposureTime.TabIndex = 47
        '
        'lblPathway
        '
        Me.lblPathway.AutoSize = True
        Me.lblPathway.Location = New System.Drawing.Point(15, 105)
        Me.lblPathway.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPathway.Name = "lblPathway"
        Me.lblPathway.Size = New System.Drawing.Size(327, 17)
        Me.lblPathway.TabIndex = 46
        Me.lblPathway.Text = "Date client inhaled or ingested radioactive material"
        '
        'dtExposureDate
        '
        Me.dtExposureDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtExposureDate.Location = New System.Drawing.Point(15, 125)
        Me.dtExposureDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtExposureDate.Name = "dtExposureDate"
        Me.dtExposureDate.Size = New System.Drawing.Size(188, 22)
        Me.dtExposureDate.TabIndex = 45
        '
        'gbIntakeMode
        '
        Me.gbIntakeMode.Controls.Add(Me.rbIngestion)
        Me.gbIntakeMode.Controls.Add(Me.rbInhalation)
        Me.gbIntakeMode.Location = New System.Drawing.Point(12, 11)
        Me.gbIntakeMode.Margin = New System.Windows.Forms.Padding(4)
        Me.gbIntakeMode.Name = "gbIntakeMode"
        Me.gbIntakeMode.Padding = New System.Windows.Forms.Padding(4)
        Me.gbIntakeMode.Size = New System.Drawing.Size(278, 68)
        Me.gbIntakeMode.TabIndex = 44
        Me.gbIntakeMode.TabStop = False
        Me.gbIntakeMode.Text = "Principal mode of intake"
        '
        'rbIngestion
        '
        Me.rbIngestion.AutoSize = True
        Me.rbIngestion.Location = New System.Drawing.Point(168, 29)
        Me.rbIngestion.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIngestion.Name = "rbIngestion"
        Me.rbIngestion.Size = New System.Drawing.Size(86, 21)
        Me.rbIngestion.TabIndex = 9
        Me.rbIngestion.Text = "Ingestion"
        Me.rbIngestion.UseVisualStyleBackColor = True
        '
        'rbInhalation
        '
        Me.rbInhalation.AutoSize = True
        Me.rbInhalation.Location = New System.Drawing.Point(40, 29)
        Me.rbInhalation.Margin = New System.Windows.Forms.Padding(4)
        Me.rbInhalation.Name = "rbInhalation"
        Me.rbInhalation.Size = New System.Drawing.Size(90, 21)
        Me.rbInhalation.TabIndex = 15
        Me.rbInhalation.Text = "Inhalation"
        Me.rbInhalation.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdNewPatient)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.cmdCalculateResults)
        Me.Panel1.Location = New System.Drawing.Point(591, 8)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(652, 278)
        Me.Panel1.TabIndex = 69
        '
        'cmdPrint
        '
        Me.cmdPrint.Enabled = False
        Me.cmdPrint.Location = New System.Drawing.Point(222, 9)
        Me.cmdPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(189, 50)
        Me.cmdPrint.TabIndex = 57
        Me.cmdPrint.Text = "Print Results"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdNewPatient
        '
        Me.cmdNewPatient.Location = New System.Drawing.Point(429, 9)
        Me.cmdNewPatient.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewPatient.Name = "cmdNewPatient"
        Me.cmdNewPatient.Size = New System.Drawing.Size(192, 50)
        Me.cmdNewPatient.TabIndex = 53
        Me.cmdNewPatient.Text = "Next Client"
        Me.cmdNewPatient.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblResults_Intake_Units)
        Me.GroupBox6.Controls.Add(Me.lblCumulative)
        Me.GroupBox6.Controls.Add(Me.rbResultsUnits_rem)
        Me.GroupBox6.Controls.Add(Me.rbResultsUnits_SI)
        Me.GroupBox6.Controls.Add(Me.lblResults_CED_Lifetime_Units)
        Me.GroupBox6.Controls.Add(Me.lblResults_CED_Now_Units)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtResults_CED_Lifetime)
        Me.GroupBox6.Controls.Add(Me.txtResults_CED_Now)
        Me.GroupBox6.Controls.Add(Me.txtResults_Intake)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 76)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox6.Size = New System.Drawing.Size(606, 196)
        Me.GroupBox6.TabIndex = 33
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Results"
        '
        'lblResults_Intake_Units
        '
        Me.lblResults_Intake_Units.Location = New System.Drawing.Point(35, 151)
        Me.lblResults_Intake_Units.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults_Intake_Units.Name = "lblResults_Intake_Units"
        Me.lblResults_Intake_Units.Size = New System.Drawing.Size(145, 22)
        Me.lblResults_Intake_Units.TabIndex = 48
        Me.lblResults_Intake_Units.Text = "."
        Me.lblResults_Intake_Units.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCumulative
        '
        Me.lblCumulative.AutoSize = True
        Me.lblCumulative.ForeColor = System.Drawing.Color.Red
        Me.lblCumulative.Location = New System.Drawing.Point(25, 174)
        Me.lblCumulative.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCumulative.Name = "lblCumulative"
        Me.lblCumulative.Size = New System.Drawing.Size(487, 17)
        Me.lblCumulative.TabIndex = 55
        Me.lblCumulative.Text = "Cumulative effective dose is only calculated for up to 30 days after exposure"
        Me.lblCumulative.Visible = False
        '
        'rbResultsUnits_rem
        '
        Me.rbResultsUnits_rem.AutoSize = True
        Me.rbResultsUnits_rem.Checked = True
        Me.rbResultsUnits_rem.Location = New System.Drawing.Point(8, 28)
        Me.rbResultsUnits_rem.Margin = New System.Windows.Forms.Padding(4)
        Me.rbResultsUnits_rem.Name = "rbResultsUnits_rem"
        Me.rbResultsUnits_rem.Size = New System.Drawing.Size(145, 21)
        Me.rbResultsUnits_rem.TabIndex = 53
        Me.rbResultsUnits_rem.TabStop = True
        Me.rbResultsUnits_rem.Text = "Conventional units"
        Me.rbResultsUnits_rem.UseVisualStyleBackColor = True
        '
        'rbResultsUnits_SI
        '
        Me.rbResultsUnits_SI.AutoSize = True
        Me.rbResultsUnits_SI.Location = New System.Drawing.Point(160, 30)
        Me.rbResultsUnits_SI.Margin = New System.Windows.Forms.Padding(4)
        Me.rbResultsUnits_SI.Name = "rbResultsUnits_SI"
        Me.rbResultsUnits_SI.Size = New System.Drawing.Size(41, 21)
        Me.rbResultsUnits_SI.TabIndex = 54
        Me.rbResultsUnits_SI.Text = "SI"
        Me.rbResultsUnits_SI.UseVisualStyleBackColor = True
        '
        'lblResults_CED_Lifetime_Units
        '
        Me.lblResults_CED_Lifetime_Units.Location = New System.Drawing.Point(408, 151)
        Me.lblResults_CED_Lifetime_Units.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults_CED_Lifetime_Units.Name = "lblResults_CED_Lifetime_Units"
        Me.lblResults_CED_Lifetime_Units.Size = New System.Drawing.Size(158, 22)
        Me.lblResults_CED_Lifetime_Units.TabIndex = 52
        Me.lblResults_CED_Lifetime_Units.Text = "."
        Me.lblResults_CED_Lifetime_Units.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResults_CED_Now_Units
        '
        Me.lblResults_CED_Now_Units.Location = New System.Drawing.Point(219, 151)
        Me.lblResults_CED_Now_Units.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResults_CED_Now_Units.Name = "lblResults_CED_Now_Units"
        Me.lblResults_CED_Now_Units.Size = New System.Drawing.Size(161, 22)
        Me.lblResults_CED_Now_Units.TabIndex = 51
        Me.lblResults_CED_Now_Units.Text = "."
        Me.lblResults_CED_Now_Units.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(396, 63)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(183, 20)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Committed effective dose"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(219, 85)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 20)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "(to present time)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(199, 64)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(195, 20)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Cumulative effective dose"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(35, 64)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(145, 20)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Calculated intake"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtResults_CED_Lifetime
        '
        Me.txtResults_CED_Lifetime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtResults_CED_Lifetime.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults_CED_Lifetime.Location = New System.Drawing.Point(414, 111)
        Me.txtResults_CED_Lifetime.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResults_CED_Lifetime.MaxLength = 5
        Me.txtResults_CED_Lifetime.Name = "txtResults_CED_Lifetime"
        Me.txtResults_CED_Lifetime.ReadOnly = True
        Me.txtResults_CED_Lifetime.Size = New System.Drawing.Size(144, 34)
        Me.txtResults_CED_Lifetime.TabIndex = 39
        Me.txtResults_CED_Lifetime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtResults_CED_Now
        '
        Me.txtResults_CED_Now.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtResults_CED_Now.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults_CED_Now.Location = New System.Drawing.Point(226, 111)
        Me.txtResults_CED_Now.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResults_CED_Now.MaxLength = 5
        Me.txtResults_CED_Now.Name = "txtResults_CED_Now"
        Me.txtResults_CED_Now.ReadOnly = True
        Me.txtResults_CED_Now.Size = New System.Drawing.Size(144, 34)
        Me.txtResults_CED_Now.TabIndex = 38
        Me.txtResults_CED_Now.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtResults_Intake
        '
        Me.txtResults_Intake.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtResults_Intake.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults_Intake.Location = New System.Drawing.Point(35, 111)
        Me.txtResults_Intake.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResults_Intake.MaxLength = 5
        Me.txtResults_Intake.Name = "txtResults_Intake"
        Me.txtResults_Intake.ReadOnly = True
        Me.txtResults_Intake.Size = New System.Drawing.Size(144, 34)
        Me.txtResults_Intake.TabIndex = 32
        Me.txtResults_Intake.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCalculateResults
        '
        Me.cmdCalculateResults.Location = New System.Drawing.Point(15, 9)
        Me.cmdCalculateResults.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCalculateResults.Name = "cmdCalculateResults"
        Me.cmdCalculateResults.Size = New System.Drawing.Size(189, 50)
        Me.cmdCalculateResults.TabIndex = 0
        Me.cmdCalculateResults.Text = "Calculate Results"
        Me.cmdCalculateResults.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.gbTP_AdditionalInfo)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.cmboInstrument)
        Me.Panel3.Controls.Add(Me.gbDistance)
        Me.Panel3.Controls.Add(Me.gbLocation)
        Me.Panel3.Controls.Add(Me.gbPosition)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.dtScanTime)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.dtScanDate)
        Me.Panel3.Controls.Add(Me.GroupBox8)
        Me.Panel3.Location = New System.Drawing.Point(8, 212)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(576, 458)
        Me.Panel3.TabIndex = 68
        '
        'gbTP_AdditionalInfo
        '
        Me.gbTP_AdditionalInfo.Controls.Add(Me.rbTP_StandardWidth)
        Me.gbTP_AdditionalInfo.Controls.Add(Me.rbTP_ExtraWide)
        Me.gbTP_AdditionalInfo.Location = New System.Drawing.Point(279, 4)
        Me.gbTP_AdditionalInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.gbTP_AdditionalInfo.Name = "gbTP_AdditionalInfo"
        Me.gbTP_AdditionalInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.gbTP_AdditionalInfo.Size = New System.Drawing.Size(258, 69)
        Me.gbTP_AdditionalInfo.TabIndex = 66
        Me.gbTP_AdditionalInfo.TabStop = False
        Me.gbTP_AdditionalInfo.Visible = False
        '
        'rbTP_StandardWidth
        '
        Me.rbTP_StandardWidth.AutoSize = True
        Me.rbTP_StandardWidth.Location = New System.Drawing.Point(8, 12)
        Me.rbTP_StandardWidth.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTP_StandardWidth.Name = "rbTP_StandardWidth"
        Me.rbTP_StandardWidth.Size = New System.Drawing.Size(256, 21)
        Me.rbTP_StandardWidth.TabIndex = 9
        Me.rbTP_StandardWidth.Text = "Standard width: 32 inches (81.3 cm)"
        Me.rbTP_StandardWidth.UseVisualStyleBackColor = True
        '
        'rbTP_ExtraWide
        '
        Me.rbTP_ExtraWide.AutoSize = True
        Me.rbTP_ExtraWide.Location = New System.Drawing.Point(8, 38)
        Me.rbTP_ExtraWide.Margin = New System.Windows.Forms.Padding(4)
        Me.rbTP_ExtraWide.Name = "rbTP_ExtraWide"
        Me.rbTP_ExtraWide.Size = New System.Drawing.Size(234, 21)
        Me.rbTP_ExtraWide.TabIndex = 15
        Me.rbTP_ExtraWide.Text = "Extra wide: 39.4 inches (100 cm)"
        Me.rbTP_ExtraWide.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 17)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Instrument"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboBGroundUnits)
        Me.GroupBox4.Controls.Add(Me.lblBGroundDuration)
        Me.GroupBox4.Controls.Add(Me.lblInstrument_Background)
        Me.GroupBox4.Controls.Add(Me.txtBGroundDurationAnt)
        Me.GroupBox4.Controls.Add(Me.txtBGroundAnt)
        Me.GroupBox4.Location = New System.Drawing.Point(290, 330)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(269, 128)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Background"
        '
        'cboBGroundUnits
        '
        Me.cboBGroundUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBGroundUnits.FormattingEnabled = True
        Me.cboBGroundUnits.Items.AddRange(New Object() {"cpm", "kcpm", "total counts", "total kcounts"})
        Me.cboBGroundUnits.Location = New System.Drawing.Point(20, 82)
        Me.cboBGroundUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.cboBGroundUnits.Name = "cboBGroundUnits"
        Me.cboBGroundUnits.Size = New System.Drawing.Size(103, 24)
        Me.cboBGroundUnits.TabIndex = 43
        '
        'lblBGroundDuration
        '
        Me.lblBGroundDuration.AutoSize = True
        Me.lblBGroundDuration.Enabled = False
        Me.lblBGroundDuration.Location = New System.Drawing.Point(154, 30)
        Me.lblBGroundDuration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBGroundDuration.Name = "lblBGroundDuration"
        Me.lblBGroundDuration.Size = New System.Drawing.Size(111, 17)
        Me.lblBGroundDuration.TabIndex = 41
        Me.lblBGroundDuration.Text = "Count time (min)"
        '
        'lblInstrument_Background
        '
        Me.lblInstrument_Background.AutoSize = True
        Me.lblInstrument_Background.Location = New System.Drawing.Point(16, 30)
        Me.lblInstrument_Background.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstrument_Background.Name = "lblInstrument_Background"
        Me.lblInstrument_Background.Size = New System.Drawing.Size(126, 17)
        Me.lblInstrument_Background.TabIndex = 36
        Me.lblInstrument_Background.Text = "Instrument reading"
        '
        'txtBGroundDurationAnt
        '
        Me.txtBGroundDurationAnt.Enabled = False
        Me.txtBGroundDurationAnt.Location = New System.Drawing.Point(148, 49)
        Me.txtBGroundDurationAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBGroundDurationAnt.MaxLength = 3
        Me.txtBGroundDurationAnt.Name = "txtBGroundDurationAnt"
        Me.txtBGroundDurationAnt.Size = New System.Drawing.Size(98, 22)
        Me.txtBGroundDurationAnt.TabIndex = 35
        Me.txtBGroundDurationAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBGroundAnt
        '
        Me.txtBGroundAnt.Location = New System.Drawing.Point(20, 50)
        Me.txtBGroundAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBGroundAnt.MaxLength = 7
        Me.txtBGroundAnt.Name = "txtBGroundAnt"
        Me.txtBGroundAnt.Size = New System.Drawing.Size(103, 22)
        Me.txtBGroundAnt.TabIndex = 32
        Me.txtBGroundAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmboInstrument
        '
        Me.cmboInstrument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboInstrument.FormattingEnabled = True
        Me.cmboInstrument.Items.AddRange(New Object() {"Select Instrument"})
        Me.cmboInstrument.Location = New System.Drawing.Point(18, 41)
        Me.cmboInstrument.Margin = New System.Windows.Forms.Padding(4)
        Me.cmboInstrument.Name = "cmboInstrument"
        Me.cmboInstrument.Size = New System.Drawing.Size(245, 24)
        Me.cmboInstrument.TabIndex = 63
        '
        'gbDistance
        '
        Me.gbDistance.Controls.Add(Me.cbDistanceOther_Units)
        Me.gbDistance.Controls.Add(Me.lblDistanceToDetector)
        Me.gbDistance.Controls.Add(Me.rbDistance1)
        Me.gbDistance.Controls.Add(Me.rbDistance2)
        Me.gbDistance.Controls.Add(Me.rbDistance3)
        Me.gbDistance.Controls.Add(Me.rbDistanceOther)
        Me.gbDistance.Controls.Add(Me.txtDistanceOther)
        Me.gbDistance.Controls.Add(Me.rbDistance4)
        Me.gbDistance.Location = New System.Drawing.Point(14, 224)
        Me.gbDistance.Margin = New System.Windows.Forms.Padding(4)
        Me.gbDistance.Name = "gbDistance"
        Me.gbDistance.Padding = New System.Windows.Forms.Padding(4)
        Me.gbDistance.Size = New System.Drawing.Size(548, 95)
        Me.gbDistance.TabIndex = 36
        Me.gbDistance.TabStop = False
        '
        'cbDistanceOther_Units
        '
        Me.cbDistanceOther_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDistanceOther_Units.FormattingEnabled = True
        Me.cbDistanceOther_Units.Items.AddRange(New Object() {"inches", "feet", "cm"})
        Me.cbDistanceOther_Units.Location = New System.Drawing.Point(450, 31)
        Me.cbDistanceOther_Units.Margin = New System.Windows.Forms.Padding(4)
        Me.cbDistanceOther_Units.Name = "cbDistanceOther_Units"
        Me.cbDistanceOther_Units.Size = New System.Drawing.Size(84, 24)
        Me.cbDistanceOther_Units.TabIndex = 24
        '
        'lblDistanceToDetector
        '
        Me.lblDistanceToDetector.AutoSize = True
        Me.lblDistanceToDetector.Location = New System.Drawing.Point(10, 0)
        Me.lblDistanceToDetector.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDistanceToDetector.Name = "lblDistanceToDetector"
        Me.lblDistanceToDetector.Size = New System.Drawing.Size(195, 17)
        Me.lblDistanceToDetector.TabIndex = 46
        Me.lblDistanceToDetector.Text = "Distance to center of detector"
        '
        'rbDistance1
        '
        Me.rbDistance1.AutoSize = True
        Me.rbDistance1.Location = New System.Drawing.Point(26, 31)
        Me.rbDistance1.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDistance1.Name = "rbDistance1"
        Me.rbDistance1.Size = New System.Drawing.Size(138, 21)
        Me.rbDistance1.TabIndex = 45
        Me.rbDistance1.Text = "2 inches (5.1 cm)"
        Me.rbDistance1.UseVisualStyleBackColor = True
        '
        'rbDistance2
        '
        Me.rbDistance2.AutoSize = True
        Me.rbDistance2.Location = New System.Drawing.Point(26, 60)
        Me.rbDistance2.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDistance2.Name = "rbDistance2"
        Me.rbDistance2.Size = New System.Drawing.Size(113, 21)
        Me.rbDistance2.TabIndex = 44
        Me.rbDistance2.Text = "1 ft (30.5 cm)"
        Me.rbDistance2.UseVisualStyleBackColor = True
        '
        'rbDistance3
        '
        Me.rbDistance3.AutoSize = True
        Me.rbDistance3.Location = New System.Drawing.Point(176, 31)
        Me.rbDistance3.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDistance3.Name = "rbDistance3"
        Me.rbDistance3.Size = New System.Drawing.Size(101, 21)
        Me.rbDistance3.TabIndex = 43
        Me.rbDistance3.Text = "2 ft (61 cm)"
        Me.rbDistance3.UseVisualStyleBackColor = True
        '
        'rbDistanceOther
        '
        Me.rbDistanceOther.AutoSize = True
        Me.rbDistanceOther.Location = New System.Drawing.Point(308, 31)
        Me.rbDistanceOther.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDistanceOther.Name = "rbDistanceOther"
        Me.rbDistanceOther.Size = New System.Drawing.Size(65, 21)
        Me.rbDistanceOther.TabIndex = 39
        Me.rbDistanceOther.Text = "Other"
        Me.rbDistanceOther.UseVisualStyleBackColor = True
        '
        'txtDistanceOther
        '
        Me.txtDistanceOther.Enabled = False
        Me.txtDistanceOther.Location = New System.Drawing.Point(369, 31)
        Me.txtDistanceOther.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDistanceOther.MaxLength = 5
        Me.txtDistanceOther.Name = "txtDistanceOther"
        Me.txtDistanceOther.Size = New System.Drawing.Size(73, 22)
        Me.txtDistanceOther.TabIndex = 38
        Me.txtDistanceOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbDistance4
        '
        Me.rbDistance4.AutoSize = True
        Me.rbDistance4.Location = New System.Drawing.Point(176, 60)
        Me.rbDistance4.Margin = New System.Windows.Forms.Padding(4)
        Me.rbDistance4.Name = "rbDistance4"
        Me.rbDistance4.Size = New System.Drawing.Size(113, 21)
        Me.rbDistance4.TabIndex = 37
        Me.rbDistance4.Text = "3 ft (91.4 cm)"
        Me.rbDistance4.UseVisualStyleBackColor = True
        '
        'gbLocation
        '
        Me.gbLocation.Controls.Add(Me.Label18)
        Me.gbLocation.Controls.Add(Me.rbThyroid)
        Me.gbLocation.Controls.Add(Me.rbChest)
        Me.gbLocation.Controls.Add(Me.rbAbdomen)
        Me.gbLocation.Location = New System.Drawing.Point(11, 144)
        Me.gbLocation.Margin = New System.Windows.Forms.Padding(4)
        Me.gbLocation.Name = "gbLocation"
        Me.gbLocation.Padding = New System.Windows.Forms.Padding(4)
        Me.gbLocation.Size = New System.Drawing.Size(295, 72)
        Me.gbLocation.TabIndex = 26
        Me.gbLocation.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 0)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 17)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Location"
        '
        'rbThyroid
        '
        Me.rbThyroid.AutoSize = True
        Me.rbThyroid.Location = New System.Drawing.Point(199, 38)
        Me.rbThyroid.Margin = New System.Windows.Forms.Padding(4)
        Me.rbThyroid.Name = "rbThyroid"
        Me.rbThyroid.Size = New System.Drawing.Size(77, 21)
        Me.rbThyroid.TabIndex = 16
        Me.rbThyroid.Text = "Thyroid"
        Me.rbThyroid.UseVisualStyleBackColor = True
        '
        'rbChest
        '
        Me.rbChest.AutoSize = True
        Me.rbChest.Location = New System.Drawing.Point(25, 38)
        Me.rbChest.Margin = New System.Windows.Forms.Padding(4)
        Me.rbChest.Name = "rbChest"
        Me.rbChest.Size = New System.Drawing.Size(65, 21)
        Me.rbChest.TabIndex = 9
        Me.rbChest.Text = "Chest"
        Me.rbChest.UseVisualStyleBackColor = True
        '
        'rbAbdomen
        '
        Me.rbAbdomen.AutoSize = True
        Me.rbAbdomen.Location = New System.Drawing.Point(95, 38)
        Me.rbAbdomen.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAbdomen.Name = "rbAbdomen"
        Me.rbAbdomen.Size = New System.Drawing.Size(89, 21)
        Me.rbAbdomen.TabIndex = 15
        Me.rbAbdomen.Text = "Abdomen"
        Me.rbAbdomen.UseVisualStyleBackColor = True
        '
        'gbPosition
        '
        Me.gbPosition.Controls.Add(Me.Label24)
        Me.gbPosition.Controls.Add(Me.rbAnterior)
        Me.gbPosition.Controls.Add(Me.rbPosterior)
        Me.gbPosition.Location = New System.Drawing.Point(314, 140)
        Me.gbPosition.Margin = New System.Windows.Forms.Padding(4)
        Me.gbPosition.Name = "gbPosition"
        Me.gbPosition.Padding = New System.Windows.Forms.Padding(4)
        Me.gbPosition.Size = New System.Drawing.Size(245, 76)
        Me.gbPosition.TabIndex = 27
        Me.gbPosition.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(16, 4)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 17)
        Me.Label24.TabIndex = 35
        Me.Label24.Text = "Position"
        '
        'rbAnterior
        '
        Me.rbAnterior.AutoSize = True
        Me.rbAnterior.Location = New System.Drawing.Point(38, 44)
        Me.rbAnterior.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAnterior.Name = "rbAnterior"
        Me.rbAnterior.Size = New System.Drawing.Size(79, 21)
        Me.rbAnterior.TabIndex = 9
        Me.rbAnterior.Text = "Anterior"
        Me.rbAnterior.UseVisualStyleBackColor = True
        '
        'rbPosterior
        '
        Me.rbPosterior.AutoSize = True
        Me.rbPosterior.Location = New System.Drawing.Point(140, 41)
        Me.rbPosterior.Margin = New System.Windows.Forms.Padding(4)
        Me.rbPosterior.Name = "rbPosterior"
        Me.rbPosterior.Size = New System.Drawing.Size(86, 21)
        Me.rbPosterior.TabIndex = 15
        Me.rbPosterior.Text = "Posterior"
        Me.rbPosterior.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 80)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 17)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "Time of measurement"
        '
        'dtScanTime
        '
        Me.dtScanTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtScanTime.Location = New System.Drawing.Point(222, 100)
        Me.dtScanTime.Margin = New System.Windows.Forms.Padding(4)
        Me.dtScanTime.Name = "dtScanTime"
        Me.dtScanTime.ShowUpDown = True
        Me.dtScanTime.Size = New System.Drawing.Size(119, 22)
        Me.dtScanTime.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 80)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 17)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Date of measurement"
        '
        'dtScanDate
        '
        Me.dtScanDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtScanDate.Location = New System.Drawing.Point(14, 100)
        Me.dtScanDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtScanDate.Name = "dtScanDate"
        Me.dtScanDate.Size = New System.Drawing.Size(188, 22)
        Me.dtScanDate.TabIndex = 59
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cboCountUnits)
        Me.GroupBox8.Controls.Add(Me.lblCountDuration)
        Me.GroupBox8.Controls.Add(Me.lblInstrument)
        Me.GroupBox8.Controls.Add(Me.txtCountDurationAnt)
        Me.GroupBox8.Controls.Add(Me.txtCountAnt)
        Me.GroupBox8.Location = New System.Drawing.Point(18, 330)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(265, 128)
        Me.GroupBox8.TabIndex = 43
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Client"
        '
        'cboCountUnits
        '
        Me.cboCountUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountUnits.FormattingEnabled = True
        Me.cboCountUnits.Items.AddRange(New Object() {"cpm", "kcpm", "total counts", "total kcounts"})
        Me.cboCountUnits.Location = New System.Drawing.Point(12, 81)
        Me.cboCountUnits.Margin = New System.Windows.Forms.Padding(4)
        Me.cboCountUnits.Name = "cboCountUnits"
        Me.cboCountUnits.Size = New System.Drawing.Size(103, 24)
        Me.cboCountUnits.TabIndex = 42
        '
        'lblCountDuration
        '
        Me.lblCountDuration.AutoSize = True
        Me.lblCountDuration.Enabled = False
        Me.lblCountDuration.Location = New System.Drawing.Point(144, 30)
        Me.lblCountDuration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCountDuration.Name = "lblCountDuration"
        Me.lblCountDuration.Size = New System.Drawing.Size(111, 17)
        Me.lblCountDuration.TabIndex = 41
        Me.lblCountDuration.Text = "Count time (min)"
        '
        'lblInstrument
        '
        Me.lblInstrument.AutoSize = True
        Me.lblInstrument.Location = New System.Drawing.Point(9, 30)
        Me.lblInstrument.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInstrument.Name = "lblInstrument"
        Me.lblInstrument.Size = New System.Drawing.Size(126, 17)
        Me.lblInstrument.TabIndex = 36
        Me.lblInstrument.Text = "Instrument reading"
        '
        'txtCountDurationAnt
        '
        Me.txtCountDurationAnt.Enabled = False
        Me.txtCountDurationAnt.Location = New System.Drawing.Point(148, 50)
        Me.txtCountDurationAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCountDurationAnt.MaxLength = 3
        Me.txtCountDurationAnt.Name = "txtCountDurationAnt"
        Me.txtCountDurationAnt.Size = New System.Drawing.Size(98, 22)
        Me.txtCountDurationAnt.TabIndex = 35
        Me.txtCountDurationAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCountAnt
        '
        Me.txtCountAnt.Location = New System.Drawing.Point(12, 50)
        Me.txtCountAnt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCountAnt.MaxLength = 7
        Me.txtCountAnt.Name = "txtCountAnt"
        Me.txtCountAnt.Size = New System.Drawing.Size(103, 22)
        Me.txtCountAnt.TabIndex = 32
        Me.txtCountAnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtLastName)
        Me.Panel4.Controls.Add(Me.txtFirstName)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.gbWeight)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.gbSex)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(576, 197)
        Me.Panel4.TabIndex = 67
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(18, 34)
        Me.txtLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(183, 22)
        Me.txtLastName.TabIndex = 20
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(222, 34)
        Me.txtFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(183, 22)
        Me.txtFirstName.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Last name"
        '
        'gbWeight
        '
        Me.gbWeight.Controls.Add(Me.Label13)
        Me.gbWeight.Controls.Add(Me.txtWeight)
        Me.gbWeight.Controls.Add(Me.rbWeightLbs)
        Me.gbWeight.Controls.Add(Me.rbWeightKgs)
        Me.gbWeight.Enabled = False
        Me.gbWeight.Location = New System.Drawing.Point(384, 76)
        Me.gbWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.gbWeight.Name = "gbWeight"
        Me.gbWeight.Padding = New System.Windows.Forms.Padding(4)
        Me.gbWeight.Size = New System.Drawing.Size(180, 100)
        Me.gbWeight.TabIndex = 26
        Me.gbWeight.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 0)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 17)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Weight of client"
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(31, 29)
        Me.txtWeight.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWeight.MaxLength = 5
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(110, 22)
        Me.txtWeight.TabIndex = 32
        '
        'rbWeightLbs
        '
        Me.rbWeightLbs.AutoSize = True
        Me.rbWeightLbs.Checked = True
        Me.rbWeightLbs.Location = New System.Drawing.Point(41, 61)
        Me.rbWeightLbs.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWeightLbs.Name = "rbWeightLbs"
        Me.rbWeightLbs.Size = New System.Drawing.Size(40, 21)
        Me.rbWeightLbs.TabIndex = 9
        Me.rbWeightLbs.TabStop = True
        Me.rbWeightLbs.Text = "lb"
        Me.rbWeightLbs.UseVisualStyleBackColor = True
        '
        'rbWeightKgs
        '
        Me.rbWeightKgs.AutoSize = True
        Me.rbWeightKgs.Location = New System.Drawing.Point(106, 64)
        Me.rbWeightKgs.Margin = New System.Windows.Forms.Padding(4)
        Me.rbWeightKgs.Name = "rbWeightKgs"
        Me.rbWeightKgs.Size = New System.Drawing.Size(44, 21)
        Me.rbWeightKgs.TabIndex = 15
        Me.rbWeightKgs.Text = "kg"
        Me.rbWeightKgs.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(219, 14)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "First name"
        '
        'gbSex
        '
        Me.gbSex.Controls.Add(Me.Label9)
        Me.gbSex.Controls.Add(Me.rbSexMale)
        Me.gbSex.Controls.Add(Me.rbSexFemale)
        Me.gbSex.Location = New System.Drawing.Point(198, 76)
        Me.gbSex.Margin = New System.Windows.Forms.Padding(4)
        Me.gbSex.Name = "gbSex"
        Me.gbSex.Padding = New System.Windows.Forms.Padding(4)
        Me.gbSex.Size = New System.Drawing.Size(179, 100)
        Me.gbSex.TabIndex = 25
        Me.gbSex.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 0)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 17)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Sex of client"
        '
        'rbSexMale
        '
        Me.rbSexMale.AutoSize = True
        Me.rbSexMale.Location = New System.Drawing.Point(25, 35)
        Me.rbSexMale.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSexMale.Name = "rbSexMale"
        Me.rbSexMale.Size = New System.Drawing.Size(59, 21)
        Me.rbSexMale.TabIndex = 9
        Me.rbSexMale.Text = "Male"
        Me.rbSexMale.UseVisualStyleBackColor = True
        '
        'rbSexFemale
        '
        Me.rbSexFemale.AutoSize = True
        Me.rbSexFemale.Location = New System.Drawing.Point(98, 35)
        Me.rbSexFemale.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSexFemale.Name = "rbSexFemale"
        Me.rbSexFemale.Size = New System.Drawing.Size(75, 21)
        Me.rbSexFemale.TabIndex = 15
        Me.rbSexFemale.Text = "Female"
        Me.rbSexFemale.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cboAge)
        Me.GroupBox1.Controls.Add(Me.rbAgeUnitsYears)
        Me.GroupBox1.Controls.Add(Me.rbAgeUnitsMonths)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Location = New System.Drawing.Point(18, 76)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(184, 101)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 0)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 17)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Age of client"
        '
        'cboAge
        '
        Me.cboAge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAge.FormattingEnabled = True
        Me.cboAge.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25 or above"})
        Me.cboAge.Location = New System.Drawing.Point(12, 28)
        Me.cboAge.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAge.Name = "cboAge"
        Me.cboAge.Size = New System.Drawing.Size(149, 24)
        Me.cboAge.TabIndex = 3
        '
        'rbAgeUnitsYears
        '
        Me.rbAgeUnitsYears.AutoSize = True
        Me.rbAgeUnitsYears.Checked = True
        Me.rbAgeUnitsYears.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAgeUnitsYears.Location = New System.Drawing.Point(19, 61)
        Me.rbAgeUnitsYears.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAgeUnitsYears.Name = "rbAgeUnitsYears"
        Me.rbAgeUnitsYears.Size = New System.Drawing.Size(66, 21)
        Me.rbAgeUnitsYears.TabIndex = 9
        Me.rbAgeUnitsYears.TabStop = True
        Me.rbAgeUnitsYears.Text = "Years"
        Me.rbAgeUnitsYears.UseVisualStyleBackColor = True
        '
        'rbAgeUnitsMonths
        '
        Me.rbAgeUnitsMonths.AutoSize = True
        Me.rbAgeUnitsMonths.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAgeUnitsMonths.Location = New System.Drawing.Point(98, 61)
        Me.rbAgeUnitsMonths.Margin = New System.Windows.Forms.Padding(4)
        Me.rbAgeUnitsMonths.Name = "rbAgeUnitsMonths"
        Me.rbAgeUnitsMonths.Size = New System.Drawing.Size(75, 21)
        Me.rbAgeUnitsMonths.TabIndex = 15
        Me.rbAgeUnitsMonths.Text = "Months"
        Me.rbAgeUnitsMonths.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ICAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1265, 844)
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ICAT"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "ICAT"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel2.ResumeLayout(false)
        Me.TableLayoutPanel2.PerformLayout
        Me.TabPageQRef.ResumeLayout(false)
        Me.TabPageEW.ResumeLayout(false)
        Me.Panel7.ResumeLayout(false)
        Me.Panel7.PerformLayout
        Me.gbEW.ResumeLayout(false)
        Me.gbEW.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabPageMain.ResumeLayout(false)
        Me.Panel6.ResumeLayout(false)
        Me.Panel6.PerformLayout
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.gbIsotope.ResumeLayout(false)
        Me.gbIsotope.PerformLayout
        Me.gbLung.ResumeLayout(false)
        Me.gbLung.PerformLayout
        Me.gbIntakeMode.ResumeLayout(false)
        Me.gbIntakeMode.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.GroupBox6.ResumeLayout(false)
        Me.GroupBox6.PerformLayout
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.gbTP_AdditionalInfo.ResumeLayout(false)
        Me.gbTP_AdditionalInfo.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.gbDistance.ResumeLayout(false)
        Me.gbDistance.PerformLayout
        Me.gbLocation.ResumeLayout(false)
        Me.gbLocation.PerformLayout
        Me.gbPosition.ResumeLayout(false)
        Me.gbPosition.PerformLayout
        Me.GroupBox8.ResumeLayout(false)
        Me.GroupBox8.PerformLayout
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.gbWeight.ResumeLayout(false)
        Me.gbWeight.PerformLayout
        Me.gbSex.ResumeLayout(false)
        Me.gbSex.PerformLayout
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
End Class
