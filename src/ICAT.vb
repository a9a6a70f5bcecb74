' Sets up a Windows Forms window: distance constants, the controls of the EW tab, helper objects,
' and the data file paths it reads and writes. Instance field initializers run in declaration
' order before the constructor body. The shared Paths object is therefore built first. It is then
' handed to the EnergyWindows and Phantoms objects and used to build each file path. The
' constructor then calls InitializeComponent to create the controls.
Imports Microsoft.Win32
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ICAT
    Inherits System.Windows.Forms.Form

#Region "Constants"
    'Constants

    Private Const MODEL_TMO As Integer = 3

    Private Const TAB_EW_NAME As String = "TabPageEW"

    'D_NOT_SET is the number that will signify that a value has been initialized to a number not applicable
    Private Const D_NOT_SET As Integer = -31999

    'Distances
    Private Const D_ZERO_FEET As Integer = 0
    ''' <summary>
    ''' Distances are in feet. VB's / operator does floating-point division, so this is about 0.1667
    ''' feet; integer division \ would give 0. The constant must stay Double to keep the fraction.
    ''' </summary>
    Private Const D_TWO_INCHES As Double = 2 / 12
    Private Const D_ONE_FOOT As Integer = 1
    Private Const D_TWO_FEET As Integer = 2
    Private Const D_THREE_FEET As Integer = 3
#End Region

#Region "Controls"
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are declared WithEvents so handlers can attach through Handles clauses. The Min and
    ''' Max boxes of the _C_Nuc and _Nuc groups, and the plain _Nuc boxes, each come as a numbered
    ''' set from 1 to 6.
    ''' </summary>
    Friend WithEvents txtEW_Min_C_Nuc_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_C_Nuc_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_C_Nuc_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_C_Nuc_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_C_Nuc_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_C_Nuc_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_C_Nuc_5 As System.Windows.Forms.TextBox
    Friend WithEvents gbEW As System.Windows.Forms.GroupBox
    Friend WithEvents rbEW_A As System.Windows.Forms.RadioButton
    Friend WithEvents rbEW_P As System.Windows.Forms.RadioButton
    Friend WithEvents rbEW_C As System.Windows.Forms.RadioButton
    Friend WithEvents lblEW_Title As System.Windows.Forms.Label
    Friend WithEvents txtEW_Nuc_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Min_Nuc_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Max_Nuc_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblEW_Units_Min_P As System.Windows.Forms.Label
    Friend WithEvents lblEW_TopLabel_Min_P As System.Windows.Forms.Label
    Friend WithEvents txtEW_Nuc_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Nuc_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Nuc_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Nuc_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEW_Nuc_4 As System.Windows.Forms.TextBox
    Friend WithEvents cmdEW_Default As System.Windows.Forms.Button
    Friend WithEvents cmdEW_Save As System.Windows.Forms.Button
    Friend WithEvents cmdEW_Edit As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblPath As System.Windows.Forms.Label
#End Region

#Region "Form Variables"
    ''' <summary>
    ''' This field must stay declared above ews, phan and the file name fields. Initializers run top
    ''' to bottom, so any of them placed above it would receive Nothing instead of this object.
    ''' </summary>
    Private path As New Paths

    Private vers As New Version
    Private ages As New Ages
    Private devs As New Devices
    Private weights As New Weights
    Private ews As New EnergyWindows(path)
    Private phan As New Phantoms(path)
    Private nucs As New Nuclides
    Private devDists As New DeviceDists

    Private strFileName As String = ""

    Private objStreamToPrint As StreamReader
    Private objPrintFont As System.Drawing.Font

    ''' <summary>
    ''' A bound of 2 gives three slots, indices 0 to 2. The unit arrays below hold two entries, so
    ''' index 0 pairs with μCi and rem, and index 1 with MBq and mSv.
    ''' </summary>
    Private Results_Intake(2) As String
    Private Results_CED_Now(2) As String
    Private Results_CED_Lifetime(2) As String
    Private Results_Intake_Units() As String = {"μCi", "MBq"}
    Private Results_CED_Units() As String = {"rem", "mSv"}

    Private EWOrig_Edit As String = ""

    ''' <summary>
    ''' Each file name joins a folder string from path with a fixed name, and no separator is added
    ''' here. The result is a usable path only if LocalData and CommonData return folders that end
    ''' in a separator.
    ''' </summary>
    Private txtFileName_Params As String = path.LocalData() & "PARAMS.DAT"
    Private txtFileName_QuickRef As String = path.CommonData() & "QuickReference.RTF"
    Private txtFileName_Model As Object = "FIELDRN.EXE"
    Private txtFileName_Input As String = path.LocalData() & "I"
    Private txtFileName_Results As String = path.LocalData() & "O"
#End Region

#Region "Form Methods"
    Private dontRecurse As Boolean = False

    ''' <summary>
    ''' By the time this body runs, VB has already run every field initializer above, so path, ews,
    ''' phan and the file names exist before InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

End Class
