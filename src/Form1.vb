' Partial WinForms window class that holds the fixed codes, the shared working state and the
' designer-declared controls for a motion controller setup screen. The named constants group into
' axis and board selectors, process result codes, serial port error codes, motor indices, stepping
' modes and directions, and single-letter option switches. Public fields hold per-instance state
' such as port and baud settings, command and response strings, measured values and pass flags.
' The constructor runs InitializeComponent before any other use of the form, and Dispose releases
' the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "CONSTANTS"
    ''' <summary>
    ''' X_AXIS through SSQE use one numbering from 1 to 6, so no axis selector shares a value with a
    ''' board-type selector.
    ''' </summary>
    Private Const X_AXIS As Integer = &H1
    Private Const Y_AXIS As Integer = &H2
    Private Const Z_AXIS As Integer = &H3
    Private Const SSMicroMC As Integer = &H4
    Private Const SSMicroLC As Integer = &H5
    Private Const SSQE As Integer = &H6
    ''' <summary>
    ''' Flags are kept as Integer 1 and 0 rather than Boolean, so a test must compare against these
    ''' values instead of relying on True and False.
    ''' </summary>
    Private Const bTRUE As Integer = &H1
    Private Const bFALSE As Integer = &H0
    ''' <summary>
    ''' Constants declared without an As clause take their type from the literal, which for these
    ''' hex and decimal literals is Integer.
    ''' </summary>
    Private Const cPROCESS_COMPLETE = &H0
    Private Const cSYNTAX_ERROR = &H1
    Private Const cPARAMETER_ERROR = &H2
    Private Const cHARDWARE_CURRENT_CNTL = &H3
    Private Const cGENERAL_ERROR = &H4
    Private Const cBOARD_TYPE_UNKNOWN = &H5
    ''' <summary>
    ''' Motor indices run from 0 to 5 with no gaps, so S_MOTOR through Q_ENCODERS can serve as
    ''' zero-based positions.
    ''' </summary>
    Private Const S_MOTOR = 0
    Private Const U_MOTOR = 1
    Private Const X_MOTOR = 2
    Private Const Y_MOTOR = 3
    Private Const Z_MOTOR = 4
    Private Const Q_ENCODERS = 5
    ''' <summary>
    ''' NO_BOARD_TYPE sits one below A_AXIS, and A_AXIS and A_ADDRESS share the value &amp;HFE, so a
    ''' comparison on that value cannot tell which of the two was meant.
    ''' </summary>
    Private Const NO_BOARD_TYPE = &HFD
    Private Const A_AXIS = &HFE
    Private Const A_ADDRESS = &HFE

    ''' <summary>
    ''' NO_COMM_ERROR is zero and every failure code from 1 to 6 is nonzero, so any nonzero result
    ''' can be read as a port setup failure.
    ''' </summary>
    Private Const NO_COMM_ERROR As Integer = &H0
    Private Const COMM_PORT_NOT_VALID As Integer = &H1
    Private Const COMM_BAUD_NOT_VALID As Integer = &H2
    Private Const INVALID_COMM_PORT As Integer = &H3
    Private Const INVALID_DCB_STRUCT As Integer = &H4
    Private Const INVALID_DCB_VALUE As Integer = &H5
    Private Const INVALID_TIMEOUT_VALUE As Integer = &H6
    ''' <summary>
    ''' LOOK_FOR_HOME and LOOK_FOR_LIMIT are both "Y" and both negatives are "N", so the letter
    ''' alone does not say whether it is a home or a limit request.
    ''' </summary>
    Private Const LOOK_FOR_HOME As String = "Y"
    Private Const NO_HOME As String = "N"
    Private Const LOOK_FOR_LIMIT As String = "Y"
    Private Const NO_LIMIT As String = "N"
    ''' <summary>
    ''' Stepping modes rise by one from 0 for FULL_STEP to 5 for THIRTYSECOND_STEP, in order from
    ''' coarsest to finest.
    ''' </summary>
    Private Const FULL_STEP = 0
    Private Const HALF_STEP = 1
    Private Const QUARTER_STEP = 2
    Private Const EIGTH_STEP = 3
    Private Const SIXTEETH_STEP = 4
    Private Const THIRTYSECOND_STEP = 5
    Private Const CW_DIRECTION = 0
    Private Const CCW_DIRECTION = 1
    Private Const FIND_HOME_SENSOR = 1
    Private Const DO_NOT_FIND_HOME_SENSOR = 0
    ''' <summary>
    ''' Option letters are case-sensitive: "S" and "s", "H" and "h", and "L" and "l" are different
    ''' switches, so code that builds or compares these strings must keep their case.
    ''' </summary>
    Private Const MOTOR_MOTION_STATUS As String = "c"
    Private Const STRIP_LEADING_ZEROS As String = "S"
    Private Const INHIBIT_HOME_SIGNAL As String = "H"
    Private Const INHIBIT_LIMIT_SIGNAL As String = "L"
    Private Const SKIP_PREFIX As String = "h"
    Private Const SKIP_DELIMITER As String = "d"
    Private Const SKIP_STATUS As String = "a"
    Private Const ALLOW_SYSTEM_STATUS As String = "s"
    Private Const SKIP_ZERO_HOME As String = "z"
    ''' <summary>
    ''' Signal polarity is the text "1" or "0", not a number, so it joins command strings without
    ''' conversion.
    ''' </summary>
    Private Const ACTIVE_HIGH_SIGNAL As String = "1"
    Private Const ACTIVE_LOW_SIGNAL As String = "0"
    Private Const ACTIVATE_LINEFEEDS As String = "l"
    Private Const NO_IEEPROM_STATUS As String = "e"
    Private Const COMMAND_RESPONSE As String = "r"
#End Region

#Region "VARIABLES"
    ''' <summary>
    ''' A VB array bound is the highest index, so &amp;H64 (100) gives 101 slots, indices 0 through
    ''' 100.
    ''' </summary>
    Public board_type_string(&H64) As String
    Public selrodor_parameters_read As Integer
    Public board_address As Integer
    Public find_baud As Integer
    Public scan As Integer
    Public board_scan_inprogress As Integer
    Public wait_port_delay As Integer
    Public wait_port_done As Integer
    Public extended_address_enabled As Integer
    Public extended_offset As Integer
    Public position_display_data As String
    Public delay_done As Integer
    ''' <summary>
    ''' The option fields are ULong, which is unsigned 64-bit, so a negative value cannot be stored
    ''' and assigning one raises an overflow.
    ''' </summary>
    Public raw_option6 As ULong
    Public option6 As ULong
    Public raw_option5 As ULong
    Public option5 As ULong
    Public done_wait As Integer
    Public done_count As Integer
    Public sleep_done As Integer
    Public mess1 As Integer
    Public network_active As Integer
    Public loop_count As Integer
    Public loop_countH As Integer
    Public multiaxis_controller As Integer
    Public PortBoard As String
    Public BoardTypeString As String
    Public board_count_data As Long
    Public prefix As String
    Public position As Long
    Public found_board As Integer
    Public date_time As String
    Public numeric_data As Long
    Public numeric_data1 As Long
    Public altcommand As String
    Public command_prefix_string As String
    Public old_command_prefix_string As String
    Public command_string As String
    Public response_prefix_string As String
    Public old_response_prefix_string As String
    Public check_response_prefix_string As String
    Public raw_response_string As String
    Public response_string As String
    Public status_string As String
    Public main_version_number As String
    Public version_number As String
    Public count_value As Long
    Public send_string As String
    Public count_value_string As String
    Public axis_count As Integer
    Public pass_grade As Integer
    Public numeric_value As Long
    Public numeric_value2 As Long
    Public old_numeric_value As Long
    Public error_count As Long
    Public line_count As Long
    Public board_type As Integer
    Public voltage As Double
    Public current As Double
    Public current1 As Double
    Public current2 As Double
    Public current3 As Double
    Public current4 As Double
    Public current5 As Double
    Public result1 As Long
    Public result2 As Long
    Public resultf As Long
    Public speed1 As Long
    Public speed2 As Long
    Public speed3 As Long
    Public test_loop As Long
    Public old_value As Long
    Public wait_count As Integer
    Public wait_count_barcode As Integer
    Public abort_test As Integer
    Public CData As String
    Public tempstring As String
    Public tempchar As Char
    Public rxd_loop_count As Integer
    ''' <summary>
    ''' With a bound of &amp;H1E (30), this array holds 31 strings, indices 0 through 30.
    ''' </summary>
    Public raw_ieeprom(&H1E) As String
    Public serial_number_data As String
    Public done As Integer
    ''' <summary>
    ''' Two port and baud pairs are kept, so two serial connections can be configured at once.
    ''' </summary>
    Public Port1 As Integer
    Public Baudrate1 As Long
    Public Port2 As Integer
    Public Baudrate2 As Long
    Public response As String
    Public status As String
    Public pass_grade_io As Integer
    Public pass_grade_motor As Integer
    Public version_number1 As String
    Public version_number2 As String
    Public version_number3 As String
    Public board_revision As String
    Public software_initialized As Integer
    Public Number As String
    Public cd_found As Integer
    Public ad_found As Integer
    Public ad_foundx As Integer
    Public ad_foundy As Integer
    Public ad_foundz As Integer
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because until it does the WithEvents control fields
    ''' below are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form dispose even if releasing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose; on the finalizer path
            ' disposing is False and they are left alone, and the Nothing check covers a form with
            ' no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses bind to them, and assigning a new object
    ''' to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents GroupBox48 As System.Windows.Forms.GroupBox
    Friend WithEvents YEndVelocity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox49 As System.Windows.Forms.GroupBox
    Friend WithEvents YBeginVelocity As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each Z-axis setting is a text or combo box inside its own group box, matching the Y-axis
    ''' velocity fields above.
    ''' </summary>
    Friend WithEvents ZAxisTab As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents ZMotorMovement As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents ZDecayControl As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox
    Friend WithEvents ZPrescaler As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox53 As System.Windows.Forms.GroupBox
    Friend WithEvents ZIdleCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox54 As System.Windows.Forms.GroupBox
    Friend WithEvents ZSoftLimit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox55 As System.Windows.Forms.GroupBox
    Friend WithEvents ZMotorCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox56 As System.Windows.Forms.GroupBox
    Friend WithEvents ZSoftHighLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox57 As System.Windows.Forms.GroupBox
    Friend WithEvents ZMotorDelay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox58 As System.Windows.Forms.GroupBox
    Friend WithEvents ZSteppingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox59 As System.Windows.Forms.GroupBox
    Friend WithEvents ZSoftLowLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox60 As System.Windows.Forms.GroupBox
    Friend WithEvents ZSlope As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox61 As System.Windows.Forms.GroupBox
    Friend WithEvents ZEndVelocity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox62 As System.Windows.Forms.GroupBox
    Friend WithEvents ZBeginVelocity As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two check boxes sit apart from the per-axis settings, one for board configuration and
    ''' one for axis configuration.
    ''' </summary>
    Friend WithEvents ProgramBoardConfiguration As System.Windows.Forms.CheckBox
    Friend WithEvents ProgramAxisConfiguration As System.Windows.Forms.CheckBox

End Class
