Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.COMPort = New System.Windows.Forms.ComboBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.UserBaudRate = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.UserBoardAddress = New System.Windows.Forms.TextBox()
        Me.ExtendedAddressEnable = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.BoardType = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.FirmwareVersion = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.BoardRevision = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.serial_number = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.BoardProgrammed = New System.Windows.Forms.TextBox()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.BoardAddress = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Baudrate = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RXDValue = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TXDValue = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RTOS = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ExtendedAddress = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Radix = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LED = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.DUXAxisTab = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.XBeginVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.XEndVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.XSlope = New System.Windows.Forms.TextBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.XSoftLowLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.XSoftHighLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.XSoftLimit = New System.Windows.Forms.ComboBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.XMotorCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.XIdleCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.XDecayControl = New System.Windows.Forms.TextBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.XMotorDelay = New System.Windows.Forms.TextBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.XPrescaler = New System.Windows.Forms.TextBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.XSteppingMode = New System.Windows.Forms.ComboBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.XMotorMovement = New System.Windows.Forms.ComboBox()
        Me.YAxisTab = New System.Windows.Forms.TabPage()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.YBeginVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.YEndVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.YSlope = New System.Windows.Forms.TextBox()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.YSoftLowLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.YSoftHighLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.YSoftLimit = New System.Windows.Forms.ComboBox()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.YMotorCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.YIdleCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.YDecayControl = New System.Windows.Forms.TextBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.YMotorDelay = New System.Windows.Forms.TextBox()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.YPrescaler = New System.Windows.Forms.TextBox()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.YSteppingMode = New System.Windows.Forms.ComboBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.YMotorMovement = New System.Windows.Forms.ComboBox()
        Me.ZAxisTab = New System.Windows.Forms.TabPage()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.ZBeginVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.ZEndVelocity = New System.Windows.Forms.TextBox()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.ZSlope = New System.Windows.Forms.TextBox()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.ZSoftLowLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.ZSoftHighLimit = New System.Windows.Forms.TextBox()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.ZSoftLimit = New System.Windows.Forms.ComboBox()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.ZMotorCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.ZIdleCurrent = New System.Windows.Forms.TextBox()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.ZDecayControl = New System.Windows.Forms.TextBox()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.ZMotorDelay = New System.Windows.Forms.TextBox()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.ZPrescaler = New System.Windows.Forms.TextBox()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.ZSteppingMode = New System.Windows.Forms.ComboBox()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.ZMotorMovement = New System.Windows.Forms.ComboBox()
        Me.ReadConfiguration = New System.Windows.Forms.Button()
        Me.WriteConfiguration = New System.Windows.Forms.Button()
        Me.EraseConfiguration = New System.Windows.Forms.Button()
        Me.LoadFromDisk = New System.Windows.Forms.Button()
        Me.SaveToDisk = New System.Windows.Forms.Button()
        Me.ProgramBoardConfiguration = New System.Windows.Forms.CheckBox()
        Me.ProgramAxisConfiguration = New System.Windows.Forms.CheckBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.AxisProgrammed = New System.Windows.Forms.TextBox()
        Me.ProgramStatus = New System.Windows.Forms.TextBox()
        Me.SerialPortBoard = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.DUXAxisTab.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.YAxisTab.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.ZAxisTab.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(960, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ToolStripMenuItem1.Text = "Exit"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox14)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.ExtendedAddressEnable)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Controls.Add(Me.GroupBox17)
        Me.GroupBox12.Controls.Add(Me.GroupBox10)
        Me.GroupBox12.Controls.Add(Me.GroupBox9)
        Me.GroupBox12.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(936, 68)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Board Connection"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.COMPort)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(96, 45)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "COM Port"
        '
        'COMPort
        '
        Me.COMPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMPort.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8"})
        Me.COMPort.Location = New System.Drawing.Point(6, 17)
        Me.COMPort.Name = "COMPort"
        Me.COMPort.Size = New System.Drawing.Size(84, 21)
        Me.COMPort.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.UserBaudRate)
        Me.GroupBox13.Location = New System.Drawing.Point(108, 16)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(96, 45)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Baud Rate"
        '
        'UserBaudRate
        '
        Me.UserBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UserBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "230400", "460800"})
        Me.UserBaudRate.Location = New System.Drawing.Point(6, 17)
        Me.UserBaudRate.Name = "UserBaudRate"
        Me.UserBaudRate.Size = New System.Drawing.Size(84, 21)
        Me.UserBaudRate.TabIndex = 0
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.UserBoardAddress)
        Me.GroupBox16.Location = New System.Drawing.Point(210, 16)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(96, 45)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Board Address"
        '
        'UserBoardAddress
        '
        Me.UserBoardAddress.Location = New System.Drawing.Point(6, 17)
        Me.UserBoardAddress.Name = "UserBoardAddress"
        Me.UserBoardAddress.Size = New System.Drawing.Size(84, 20)
        Me.UserBoardAddress.TabIndex = 0
        '
        'ExtendedAddressEnable
        '
        Me.ExtendedAddressEnable.AutoSize = True
        Me.ExtendedAddressEnable.Location = New System.Drawing.Point(312, 36)
        Me.ExtendedAddressEnable.Name = "ExtendedAddressEnable"
        Me.ExtendedAddressEnable.Size = New System.Drawing.Size(112, 17)
        Me.ExtendedAddressEnable.TabIndex = 3
        Me.ExtendedAddressEnable.Text = "Extended Address"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.BoardType)
        Me.GroupBox15.Location = New System.Drawing.Point(436, 16)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(130, 45)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Board Type"
        '
        'BoardType
        '
        Me.BoardType.Location = New System.Drawing.Point(6, 17)
        Me.BoardType.Name = "BoardType"
        Me.BoardType.Size = New System.Drawing.Size(118, 20)
        Me.BoardType.TabIndex = 0
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.FirmwareVersion)
        Me.GroupBox17.Location = New System.Drawing.Point(572, 16)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(116, 45)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Firmware Version"
        '
        'FirmwareVersion
        '
        Me.FirmwareVersion.Location = New System.Drawing.Point(6, 17)
        Me.FirmwareVersion.Name = "FirmwareVersion"
        Me.FirmwareVersion.Size = New System.Drawing.Size(104, 20)
        Me.FirmwareVersion.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.BoardRevision)
        Me.GroupBox10.Location = New System.Drawing.Point(694, 16)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(110, 45)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Board Revision"
        '
        'BoardRevision
        '
        Me.BoardRevision.Location = New System.Drawing.Point(6, 17)
        Me.BoardRevision.Name = "BoardRevision"
        Me.BoardRevision.Size = New System.Drawing.Size(98, 20)
        Me.BoardRevision.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.serial_number)
        Me.GroupBox9.Location = New System.Drawing.Point(810, 16)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(120, 45)
        Me.GroupBox9.TabIndex = 7
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Serial Number"
        '
        'serial_number
        '
        Me.serial_number.Location = New System.Drawing.Point(6, 17)
        Me.serial_number.Name = "serial_number"
        Me.serial_number.Size = New System.Drawing.Size(108, 20)
        Me.serial_number.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox32)
        Me.GroupBox1.Controls.Add(Me.GroupBox34)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(936, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Board Configuration"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.BoardProgrammed)
        Me.GroupBox32.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox32.TabIndex = 0
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Programmed"
        '
        'BoardProgrammed
        '
        Me.BoardProgrammed.Location = New System.Drawing.Point(6, 17)
        Me.BoardProgrammed.Name = "BoardProgrammed"
        Me.BoardProgrammed.Size = New System.Drawing.Size(88, 20)
        Me.BoardProgrammed.TabIndex = 0
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.BoardAddress)
        Me.GroupBox34.Location = New System.Drawing.Point(109, 16)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox34.TabIndex = 1
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Address"
        '
        'BoardAddress
        '
        Me.BoardAddress.Location = New System.Drawing.Point(6, 17)
        Me.BoardAddress.Name = "BoardAddress"
        Me.BoardAddress.Size = New System.Drawing.Size(88, 20)
        Me.BoardAddress.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Baudrate)
        Me.GroupBox2.Location = New System.Drawing.Point(212, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Baud Rate"
        '
        'Baudrate
        '
        Me.Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Baudrate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200", "230400", "460800"})
        Me.Baudrate.Location = New System.Drawing.Point(6, 17)
        Me.Baudrate.Name = "Baudrate"
        Me.Baudrate.Size = New System.Drawing.Size(88, 21)
        Me.Baudrate.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RXDValue)
        Me.GroupBox3.Location = New System.Drawing.Point(315, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RXD"
        '
        'RXDValue
        '
        Me.RXDValue.Location = New System.Drawing.Point(6, 17)
        Me.RXDValue.Name = "RXDValue"
        Me.RXDValue.Size = New System.Drawing.Size(88, 20)
        Me.RXDValue.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TXDValue)
        Me.GroupBox4.Location = New System.Drawing.Point(418, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "TXD"
        '
        'TXDValue
        '
        Me.TXDValue.Location = New System.Drawing.Point(6, 17)
        Me.TXDValue.Name = "TXDValue"
        Me.TXDValue.Size = New System.Drawing.Size(88, 20)
        Me.TXDValue.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RTOS)
        Me.GroupBox5.Location = New System.Drawing.Point(521, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RTOS"
        '
        'RTOS
        '
        Me.RTOS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RTOS.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.RTOS.Location = New System.Drawing.Point(6, 17)
        Me.RTOS.Name = "RTOS"
        Me.RTOS.Size = New System.Drawing.Size(88, 21)
        Me.RTOS.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ExtendedAddress)
        Me.GroupBox6.Location = New System.Drawing.Point(624, 16)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Extended Address"
        '
        'ExtendedAddress
        '
        Me.ExtendedAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExtendedAddress.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.ExtendedAddress.Location = New System.Drawing.Point(6, 17)
        Me.ExtendedAddress.Name = "ExtendedAddress"
        Me.ExtendedAddress.Size = New System.Drawing.Size(88, 21)
        Me.ExtendedAddress.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Radix)
        Me.GroupBox7.Location = New System.Drawing.Point(727, 16)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Radix"
        '
        'Radix
        '
        Me.Radix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Radix.Items.AddRange(New Object() {"Decimal", "Hexadecimal"})
        Me.Radix.Location = New System.Drawing.Point(6, 17)
        Me.Radix.Name = "Radix"
        Me.Radix.Size = New System.Drawing.Size(88, 21)
        Me.Radix.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LED)
        Me.GroupBox8.Location = New System.Drawing.Point(830, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(100, 45)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "LED"
        '
        'LED
        '
        Me.LED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LED.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.LED.Location = New System.Drawing.Point(6, 17)
        Me.LED.Name = "LED"
        Me.LED.Size = New System.Drawing.Size(88, 21)
        Me.LED.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.DUXAxisTab)
        Me.TabControl1.Controls.Add(Me.YAxisTab)
        Me.TabControl1.Controls.Add(Me.ZAxisTab)
        Me.TabControl1.Location = New System.Drawing.Point(12, 175)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(936, 160)
        Me.TabControl1.TabIndex = 3
        '
        'DUXAxisTab
        '
        Me.DUXAxisTab.Controls.Add(Me.GroupBox18)
        Me.DUXAxisTab.Location = New System.Drawing.Point(4, 22)
        Me.DUXAxisTab.Name = "DUXAxisTab"
        Me.DUXAxisTab.Size = New System.Drawing.Size(928, 134)
        Me.DUXAxisTab.TabIndex = 0
        Me.DUXAxisTab.Text = "X Axis"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Controls.Add(Me.GroupBox20)
        Me.GroupBox18.Controls.Add(Me.GroupBox21)
        Me.GroupBox18.Controls.Add(Me.GroupBox24)
        Me.GroupBox18.Controls.Add(Me.GroupBox25)
        Me.GroupBox18.Controls.Add(Me.GroupBox23)
        Me.GroupBox18.Controls.Add(Me.GroupBox30)
        Me.GroupBox18.Controls.Add(Me.GroupBox29)
        Me.GroupBox18.Controls.Add(Me.GroupBox28)
        Me.GroupBox18.Controls.Add(Me.GroupBox27)
        Me.GroupBox18.Controls.Add(Me.GroupBox26)
        Me.GroupBox18.Controls.Add(Me.GroupBox22)
        Me.GroupBox18.Controls.Add(Me.GroupBox31)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(916, 122)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "X Axis Configuration"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.XBeginVelocity)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Begin Velocity"
        '
        'XBeginVelocity
        '
        Me.XBeginVelocity.Location = New System.Drawing.Point(6, 17)
        Me.XBeginVelocity.Name = "XBeginVelocity"
        Me.XBeginVelocity.Size = New System.Drawing.Size(112, 20)
        Me.XBeginVelocity.TabIndex = 0
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.XEndVelocity)
        Me.GroupBox20.Location = New System.Drawing.Point(134, 19)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox20.TabIndex = 1
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "End Velocity"
        '
        'XEndVelocity
        '
        Me.XEndVelocity.Location = New System.Drawing.Point(6, 17)
        Me.XEndVelocity.Name = "XEndVelocity"
        Me.XEndVelocity.Size = New System.Drawing.Size(112, 20)
        Me.XEndVelocity.TabIndex = 0
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.XSlope)
        Me.GroupBox21.Location = New System.Drawing.Point(262, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox21.TabIndex = 2
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Slope"
        '
        'XSlope
        '
        Me.XSlope.Location = New System.Drawing.Point(6, 17)
        Me.XSlope.Name = "XSlope"
        Me.XSlope.Size = New System.Drawing.Size(112, 20)
        Me.XSlope.TabIndex = 0
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.XSoftLowLimit)
        Me.GroupBox24.Location = New System.Drawing.Point(390, 19)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox24.TabIndex = 3
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Soft Low Limit"
        '
        'XSoftLowLimit
        '
        Me.XSoftLowLimit.Location = New System.Drawing.Point(6, 17)
        Me.XSoftLowLimit.Name = "XSoftLowLimit"
        Me.XSoftLowLimit.Size = New System.Drawing.Size(112, 20)
        Me.XSoftLowLimit.TabIndex = 0
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.XSoftHighLimit)
        Me.GroupBox25.Location = New System.Drawing.Point(518, 19)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox25.TabIndex = 4
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Soft High Limit"
        '
        'XSoftHighLimit
        '
        Me.XSoftHighLimit.Location = New System.Drawing.Point(6, 17)
        Me.XSoftHighLimit.Name = "XSoftHighLimit"
        Me.XSoftHighLimit.Size = New System.Drawing.Size(112, 20)
        Me.XSoftHighLimit.TabIndex = 0
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.XSoftLimit)
        Me.GroupBox23.Location = New System.Drawing.Point(646, 19)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox23.TabIndex = 5
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Soft Limit"
        '
        'XSoftLimit
        '
        Me.XSoftLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.XSoftLimit.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.XSoftLimit.Location = New System.Drawing.Point(6, 17)
        Me.XSoftLimit.Name = "XSoftLimit"
        Me.XSoftLimit.Size = New System.Drawing.Size(112, 21)
        Me.XSoftLimit.TabIndex = 0
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.XMotorCurrent)
        Me.GroupBox30.Location = New System.Drawing.Point(774, 19)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox30.TabIndex = 6
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Motor Current"
        '
        'XMotorCurrent
        '
        Me.XMotorCurrent.Location = New System.Drawing.Point(6, 17)
        Me.XMotorCurrent.Name = "XMotorCurrent"
        Me.XMotorCurrent.Size = New System.Drawing.Size(112, 20)
        Me.XMotorCurrent.TabIndex = 0
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.XIdleCurrent)
        Me.GroupBox29.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox29.TabIndex = 7
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Idle Current"
        '
        'XIdleCurrent
        '
        Me.XIdleCurrent.Location = New System.Drawing.Point(6, 17)
        Me.XIdleCurrent.Name = "XIdleCurrent"
        Me.XIdleCurrent.Size = New System.Drawing.Size(112, 20)
        Me.XIdleCurrent.TabIndex = 0
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.XDecayControl)
        Me.GroupBox28.Location = New System.Drawing.Point(134, 70)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox28.TabIndex = 8
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Decay Control"
        '
        'XDecayControl
        '
        Me.XDecayControl.Location = New System.Drawing.Point(6, 17)
        Me.XDecayControl.Name = "XDecayControl"
        Me.XDecayControl.Size = New System.Drawing.Size(112, 20)
        Me.XDecayControl.TabIndex = 0
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.XMotorDelay)
        Me.GroupBox27.Location = New System.Drawing.Point(262, 70)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox27.TabIndex = 9
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Motor Delay"
        '
        'XMotorDelay
        '
        Me.XMotorDelay.Location = New System.Drawing.Point(6, 17)
        Me.XMotorDelay.Name = "XMotorDelay"
        Me.XMotorDelay.Size = New System.Drawing.Size(112, 20)
        Me.XMotorDelay.TabIndex = 0
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.XPrescaler)
        Me.GroupBox26.Location = New System.Drawing.Point(390, 70)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox26.TabIndex = 10
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Prescaler"
        '
        'XPrescaler
        '
        Me.XPrescaler.Location = New System.Drawing.Point(6, 17)
        Me.XPrescaler.Name = "XPrescaler"
        Me.XPrescaler.Size = New System.Drawing.Size(112, 20)
        Me.XPrescaler.TabIndex = 0
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.XSteppingMode)
        Me.GroupBox22.Location = New System.Drawing.Point(518, 70)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox22.TabIndex = 11
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Stepping Mode"
        '
        'XSteppingMode
        '
        Me.XSteppingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.XSteppingMode.Items.AddRange(New Object() {"Full Step", "Half Step", "Quarter Step", "Eighth Step", "Sixteenth Step", "Thirty-second Step"})
        Me.XSteppingMode.Location = New System.Drawing.Point(6, 17)
        Me.XSteppingMode.Name = "XSteppingMode"
        Me.XSteppingMode.Size = New System.Drawing.Size(112, 21)
        Me.XSteppingMode.TabIndex = 0
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.XMotorMovement)
        Me.GroupBox31.Location = New System.Drawing.Point(646, 70)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox31.TabIndex = 12
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Motor Movement"
        '
        'XMotorMovement
        '
        Me.XMotorMovement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.XMotorMovement.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.XMotorMovement.Location = New System.Drawing.Point(6, 17)
        Me.XMotorMovement.Name = "XMotorMovement"
        Me.XMotorMovement.Size = New System.Drawing.Size(112, 21)
        Me.XMotorMovement.TabIndex = 0
        '
        'YAxisTab
        '
        Me.YAxisTab.Controls.Add(Me.GroupBox35)
        Me.YAxisTab.Location = New System.Drawing.Point(4, 22)
        Me.YAxisTab.Name = "YAxisTab"
        Me.YAxisTab.Size = New System.Drawing.Size(928, 134)
        Me.YAxisTab.TabIndex = 1
        Me.YAxisTab.Text = "Y Axis"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.GroupBox49)
        Me.GroupBox35.Controls.Add(Me.GroupBox48)
        Me.GroupBox35.Controls.Add(Me.GroupBox47)
        Me.GroupBox35.Controls.Add(Me.GroupBox46)
        Me.GroupBox35.Controls.Add(Me.GroupBox43)
        Me.GroupBox35.Controls.Add(Me.GroupBox41)
        Me.GroupBox35.Controls.Add(Me.GroupBox42)
        Me.GroupBox35.Controls.Add(Me.GroupBox40)
        Me.GroupBox35.Controls.Add(Me.GroupBox38)
        Me.GroupBox35.Controls.Add(Me.GroupBox44)
        Me.GroupBox35.Controls.Add(Me.GroupBox39)
        Me.GroupBox35.Controls.Add(Me.GroupBox45)
        Me.GroupBox35.Controls.Add(Me.GroupBox37)
        Me.GroupBox35.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(916, 122)
        Me.GroupBox35.TabIndex = 0
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Y Axis Configuration"
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.YBeginVelocity)
        Me.GroupBox49.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox49.TabIndex = 0
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Begin Velocity"
        '
        'YBeginVelocity
        '
        Me.YBeginVelocity.Location = New System.Drawing.Point(6, 17)
        Me.YBeginVelocity.Name = "YBeginVelocity"
        Me.YBeginVelocity.Size = New System.Drawing.Size(112, 20)
        Me.YBeginVelocity.TabIndex = 0
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.YEndVelocity)
        Me.GroupBox48.Location = New System.Drawing.Point(134, 19)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox48.TabIndex = 1
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "End Velocity"
        '
        'YEndVelocity
        '
        Me.YEndVelocity.Location = New System.Drawing.Point(6, 17)
        Me.YEndVelocity.Name = "YEndVelocity"
        Me.YEndVelocity.Size = New System.Drawing.Size(112, 20)
        Me.YEndVelocity.TabIndex = 0
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.YSlope)
        Me.GroupBox47.Location = New System.Drawing.Point(262, 19)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox47.TabIndex = 2
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Slope"
        '
        'YSlope
        '
        Me.YSlope.Location = New System.Drawing.Point(6, 17)
        Me.YSlope.Name = "YSlope"
        Me.YSlope.Size = New System.Drawing.Size(112, 20)
        Me.YSlope.TabIndex = 0
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.YSoftLowLimit)
        Me.GroupBox46.Location = New System.Drawing.Point(390, 19)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox46.TabIndex = 3
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Soft Low Limit"
        '
        'YSoftLowLimit
        '
        Me.YSoftLowLimit.Location = New System.Drawing.Point(6, 17)
        Me.YSoftLowLimit.Name = "YSoftLowLimit"
        Me.YSoftLowLimit.Size = New System.Drawing.Size(112, 20)
        Me.YSoftLowLimit.TabIndex = 0
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.YSoftHighLimit)
        Me.GroupBox43.Location = New System.Drawing.Point(518, 19)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox43.TabIndex = 4
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Soft High Limit"
        '
        'YSoftHighLimit
        '
        Me.YSoftHighLimit.Location = New System.Drawing.Point(6, 17)
        Me.YSoftHighLimit.Name = "YSoftHighLimit"
        Me.YSoftHighLimit.Size = New System.Drawing.Size(112, 20)
        Me.YSoftHighLimit.TabIndex = 0
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.YSoftLimit)
        Me.GroupBox41.Location = New System.Drawing.Point(646, 19)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox41.TabIndex = 5
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Soft Limit"
        '
        'YSoftLimit
        '
        Me.YSoftLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YSoftLimit.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.YSoftLimit.Location = New System.Drawing.Point(6, 17)
        Me.YSoftLimit.Name = "YSoftLimit"
        Me.YSoftLimit.Size = New System.Drawing.Size(112, 21)
        Me.YSoftLimit.TabIndex = 0
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.YMotorCurrent)
        Me.GroupBox42.Location = New System.Drawing.Point(774, 19)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox42.TabIndex = 6
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Motor Current"
        '
        'YMotorCurrent
        '
        Me.YMotorCurrent.Location = New System.Drawing.Point(6, 17)
        Me.YMotorCurrent.Name = "YMotorCurrent"
        Me.YMotorCurrent.Size = New System.Drawing.Size(112, 20)
        Me.YMotorCurrent.TabIndex = 0
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.YIdleCurrent)
        Me.GroupBox40.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox40.TabIndex = 7
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Idle Current"
        '
        'YIdleCurrent
        '
        Me.YIdleCurrent.Location = New System.Drawing.Point(6, 17)
        Me.YIdleCurrent.Name = "YIdleCurrent"
        Me.YIdleCurrent.Size = New System.Drawing.Size(112, 20)
        Me.YIdleCurrent.TabIndex = 0
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.YDecayControl)
        Me.GroupBox38.Location = New System.Drawing.Point(134, 70)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox38.TabIndex = 8
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Decay Control"
        '
        'YDecayControl
        '
        Me.YDecayControl.Location = New System.Drawing.Point(6, 17)
        Me.YDecayControl.Name = "YDecayControl"
        Me.YDecayControl.Size = New System.Drawing.Size(112, 20)
        Me.YDecayControl.TabIndex = 0
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.YMotorDelay)
        Me.GroupBox44.Location = New System.Drawing.Point(262, 70)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox44.TabIndex = 9
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Motor Delay"
        '
        'YMotorDelay
        '
        Me.YMotorDelay.Location = New System.Drawing.Point(6, 17)
        Me.YMotorDelay.Name = "YMotorDelay"
        Me.YMotorDelay.Size = New System.Drawing.Size(112, 20)
        Me.YMotorDelay.TabIndex = 0
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.YPrescaler)
        Me.GroupBox39.Location = New System.Drawing.Point(390, 70)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox39.TabIndex = 10
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Prescaler"
        '
        'YPrescaler
        '
        Me.YPrescaler.Location = New System.Drawing.Point(6, 17)
        Me.YPrescaler.Name = "YPrescaler"
        Me.YPrescaler.Size = New System.Drawing.Size(112, 20)
        Me.YPrescaler.TabIndex = 0
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.YSteppingMode)
        Me.GroupBox45.Location = New System.Drawing.Point(518, 70)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox45.TabIndex = 11
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "Stepping Mode"
        '
        'YSteppingMode
        '
        Me.YSteppingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YSteppingMode.Items.AddRange(New Object() {"Full Step", "Half Step", "Quarter Step", "Eighth Step", "Sixteenth Step", "Thirty-second Step"})
        Me.YSteppingMode.Location = New System.Drawing.Point(6, 17)
        Me.YSteppingMode.Name = "YSteppingMode"
        Me.YSteppingMode.Size = New System.Drawing.Size(112, 21)
        Me.YSteppingMode.TabIndex = 0
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.YMotorMovement)
        Me.GroupBox37.Location = New System.Drawing.Point(646, 70)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox37.TabIndex = 12
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Motor Movement"
        '
        'YMotorMovement
        '
        Me.YMotorMovement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YMotorMovement.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.YMotorMovement.Location = New System.Drawing.Point(6, 17)
        Me.YMotorMovement.Name = "YMotorMovement"
        Me.YMotorMovement.Size = New System.Drawing.Size(112, 21)
        Me.YMotorMovement.TabIndex = 0
        '
        'ZAxisTab
        '
        Me.ZAxisTab.Controls.Add(Me.GroupBox36)
        Me.ZAxisTab.Location = New System.Drawing.Point(4, 22)
        Me.ZAxisTab.Name = "ZAxisTab"
        Me.ZAxisTab.Size = New System.Drawing.Size(928, 134)
        Me.ZAxisTab.TabIndex = 2
        Me.ZAxisTab.Text = "Z Axis"
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.GroupBox62)
        Me.GroupBox36.Controls.Add(Me.GroupBox61)
        Me.GroupBox36.Controls.Add(Me.GroupBox60)
        Me.GroupBox36.Controls.Add(Me.GroupBox59)
        Me.GroupBox36.Controls.Add(Me.GroupBox56)
        Me.GroupBox36.Controls.Add(Me.GroupBox54)
        Me.GroupBox36.Controls.Add(Me.GroupBox55)
        Me.GroupBox36.Controls.Add(Me.GroupBox53)
        Me.GroupBox36.Controls.Add(Me.GroupBox51)
        Me.GroupBox36.Controls.Add(Me.GroupBox57)
        Me.GroupBox36.Controls.Add(Me.GroupBox52)
        Me.GroupBox36.Controls.Add(Me.GroupBox58)
        Me.GroupBox36.Controls.Add(Me.GroupBox50)
        Me.GroupBox36.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(916, 122)
        Me.GroupBox36.TabIndex = 0
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Z Axis Configuration"
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.ZBeginVelocity)
        Me.GroupBox62.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox62.TabIndex = 0
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "Begin Velocity"
        '
        'ZBeginVelocity
        '
        Me.ZBeginVelocity.Location = New System.Drawing.Point(6, 17)
        Me.ZBeginVelocity.Name = "ZBeginVelocity"
        Me.ZBeginVelocity.Size = New System.Drawing.Size(112, 20)
        Me.ZBeginVelocity.TabIndex = 0
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.ZEndVelocity)
        Me.GroupBox61.Location = New System.Drawing.Point(134, 19)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox61.TabIndex = 1
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "End Velocity"
        '
        'ZEndVelocity
        '
        Me.ZEndVelocity.Location = New System.Drawing.Point(6, 17)
        Me.ZEndVelocity.Name = "ZEndVelocity"
        Me.ZEndVelocity.Size = New System.Drawing.Size(112, 20)
        Me.ZEndVelocity.TabIndex = 0
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.ZSlope)
        Me.GroupBox60.Location = New System.Drawing.Point(262, 19)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox60.TabIndex = 2
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "Slope"
        '
        'ZSlope
        '
        Me.ZSlope.Location = New System.Drawing.Point(6, 17)
        Me.ZSlope.Name = "ZSlope"
        Me.ZSlope.Size = New System.Drawing.Size(112, 20)
        Me.ZSlope.TabIndex = 0
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.ZSoftLowLimit)
        Me.GroupBox59.Location = New System.Drawing.Point(390, 19)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox59.TabIndex = 3
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "Soft Low Limit"
        '
        'ZSoftLowLimit
        '
        Me.ZSoftLowLimit.Location = New System.Drawing.Point(6, 17)
        Me.ZSoftLowLimit.Name = "ZSoftLowLimit"
        Me.ZSoftLowLimit.Size = New System.Drawing.Size(112, 20)
        Me.ZSoftLowLimit.TabIndex = 0
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.ZSoftHighLimit)
        Me.GroupBox56.Location = New System.Drawing.Point(518, 19)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox56.TabIndex = 4
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "Soft High Limit"
        '
        'ZSoftHighLimit
        '
        Me.ZSoftHighLimit.Location = New System.Drawing.Point(6, 17)
        Me.ZSoftHighLimit.Name = "ZSoftHighLimit"
        Me.ZSoftHighLimit.Size = New System.Drawing.Size(112, 20)
        Me.ZSoftHighLimit.TabIndex = 0
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.ZSoftLimit)
        Me.GroupBox54.Location = New System.Drawing.Point(646, 19)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox54.TabIndex = 5
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Soft Limit"
        '
        'ZSoftLimit
        '
        Me.ZSoftLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZSoftLimit.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.ZSoftLimit.Location = New System.Drawing.Point(6, 17)
        Me.ZSoftLimit.Name = "ZSoftLimit"
        Me.ZSoftLimit.Size = New System.Drawing.Size(112, 21)
        Me.ZSoftLimit.TabIndex = 0
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.ZMotorCurrent)
        Me.GroupBox55.Location = New System.Drawing.Point(774, 19)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox55.TabIndex = 6
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "Motor Current"
        '
        'ZMotorCurrent
        '
        Me.ZMotorCurrent.Location = New System.Drawing.Point(6, 17)
        Me.ZMotorCurrent.Name = "ZMotorCurrent"
        Me.ZMotorCurrent.Size = New System.Drawing.Size(112, 20)
        Me.ZMotorCurrent.TabIndex = 0
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.ZIdleCurrent)
        Me.GroupBox53.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox53.TabIndex = 7
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Idle Current"
        '
        'ZIdleCurrent
        '
        Me.ZIdleCurrent.Location = New System.Drawing.Point(6, 17)
        Me.ZIdleCurrent.Name = "ZIdleCurrent"
        Me.ZIdleCurrent.Size = New System.Drawing.Size(112, 20)
        Me.ZIdleCurrent.TabIndex = 0
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.ZDecayControl)
        Me.GroupBox51.Location = New System.Drawing.Point(134, 70)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox51.TabIndex = 8
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Decay Control"
        '
        'ZDecayControl
        '
        Me.ZDecayControl.Location = New System.Drawing.Point(6, 17)
        Me.ZDecayControl.Name = "ZDecayControl"
        Me.ZDecayControl.Size = New System.Drawing.Size(112, 20)
        Me.ZDecayControl.TabIndex = 0
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.ZMotorDelay)
        Me.GroupBox57.Location = New System.Drawing.Point(262, 70)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox57.TabIndex = 9
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Motor Delay"
        '
        'ZMotorDelay
        '
        Me.ZMotorDelay.Location = New System.Drawing.Point(6, 17)
        Me.ZMotorDelay.Name = "ZMotorDelay"
        Me.ZMotorDelay.Size = New System.Drawing.Size(112, 20)
        Me.ZMotorDelay.TabIndex = 0
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.ZPrescaler)
        Me.GroupBox52.Location = New System.Drawing.Point(390, 70)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox52.TabIndex = 10
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Prescaler"
        '
        'ZPrescaler
        '
        Me.ZPrescaler.Location = New System.Drawing.Point(6, 17)
        Me.ZPrescaler.Name = "ZPrescaler"
        Me.ZPrescaler.Size = New System.Drawing.Size(112, 20)
        Me.ZPrescaler.TabIndex = 0
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.ZSteppingMode)
        Me.GroupBox58.Location = New System.Drawing.Point(518, 70)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox58.TabIndex = 11
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "Stepping Mode"
        '
        'ZSteppingMode
        '
        Me.ZSteppingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZSteppingMode.Items.AddRange(New Object() {"Full Step", "Half Step", "Quarter Step", "Eighth Step", "Sixteenth Step", "Thirty-second Step"})
        Me.ZSteppingMode.Location = New System.Drawing.Point(6, 17)
        Me.ZSteppingMode.Name = "ZSteppingMode"
        Me.ZSteppingMode.Size = New System.Drawing.Size(112, 21)
        Me.ZSteppingMode.TabIndex = 0
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.ZMotorMovement)
        Me.GroupBox50.Location = New System.Drawing.Point(646, 70)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(124, 45)
        Me.GroupBox50.TabIndex = 12
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Motor Movement"
        '
        'ZMotorMovement
        '
        Me.ZMotorMovement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZMotorMovement.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.ZMotorMovement.Location = New System.Drawing.Point(6, 17)
        Me.ZMotorMovement.Name = "ZMotorMovement"
        Me.ZMotorMovement.Size = New System.Drawing.Size(112, 21)
        Me.ZMotorMovement.TabIndex = 0
        '
        'ReadConfiguration
        '
        Me.ReadConfiguration.Location = New System.Drawing.Point(12, 347)
        Me.ReadConfiguration.Name = "ReadConfiguration"
        Me.ReadConfiguration.Size = New System.Drawing.Size(126, 30)
        Me.ReadConfiguration.TabIndex = 4
        Me.ReadConfiguration.Text = "Read Configuration"
        '
        'WriteConfiguration
        '
        Me.WriteConfiguration.Location = New System.Drawing.Point(144, 347)
        Me.WriteConfiguration.Name = "WriteConfiguration"
        Me.WriteConfiguration.Size = New System.Drawing.Size(126, 30)
        Me.WriteConfiguration.TabIndex = 5
        Me.WriteConfiguration.Text = "Write Configuration"
        '
        'EraseConfiguration
        '
        Me.EraseConfiguration.Location = New System.Drawing.Point(276, 347)
        Me.EraseConfiguration.Name = "EraseConfiguration"
        Me.EraseConfiguration.Size = New System.Drawing.Size(126, 30)
        Me.EraseConfiguration.TabIndex = 6
        Me.EraseConfiguration.Text = "Erase Configuration"
        '
        'LoadFromDisk
        '
        Me.LoadFromDisk.Location = New System.Drawing.Point(408, 347)
        Me.LoadFromDisk.Name = "LoadFromDisk"
        Me.LoadFromDisk.Size = New System.Drawing.Size(126, 30)
        Me.LoadFromDisk.TabIndex = 7
        Me.LoadFromDisk.Text = "Load From Disk"
        '
        'SaveToDisk
        '
        Me.SaveToDisk.Location = New System.Drawing.Point(540, 347)
        Me.SaveToDisk.Name = "SaveToDisk"
        Me.SaveToDisk.Size = New System.Drawing.Size(126, 30)
        Me.SaveToDisk.TabIndex = 8
        Me.SaveToDisk.Text = "Save To Disk"
        '
        'ProgramBoardConfiguration
        '
        Me.ProgramBoardConfiguration.AutoSize = True
        Me.ProgramBoardConfiguration.Checked = True
        Me.ProgramBoardConfiguration.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ProgramBoardConfiguration.Location = New System.Drawing.Point(672, 343)
        Me.ProgramBoardConfiguration.Name = "ProgramBoardConfiguration"
        Me.ProgramBoardConfiguration.Size = New System.Drawing.Size(161, 17)
        Me.ProgramBoardConfiguration.TabIndex = 9
        Me.ProgramBoardConfiguration.Text = "Program Board Configuration"
        '
        'ProgramAxisConfiguration
        '
        Me.ProgramAxisConfiguration.AutoSize = True
        Me.ProgramAxisConfiguration.Checked = True
        Me.ProgramAxisConfiguration.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ProgramAxisConfiguration.Location = New System.Drawing.Point(672, 363)
        Me.ProgramAxisConfiguration.Name = "ProgramAxisConfiguration"
        Me.ProgramAxisConfiguration.Size = New System.Drawing.Size(157, 17)
        Me.ProgramAxisConfiguration.TabIndex = 10
        Me.ProgramAxisConfiguration.Text = "Program Axis Configuration"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.AxisProgrammed)
        Me.GroupBox33.Location = New System.Drawing.Point(840, 341)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(108, 45)
        Me.GroupBox33.TabIndex = 11
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Axis Programmed"
        '
        'AxisProgrammed
        '
        Me.AxisProgrammed.Location = New System.Drawing.Point(6, 17)
        Me.AxisProgrammed.Name = "AxisProgrammed"
        Me.AxisProgrammed.Size = New System.Drawing.Size(96, 20)
        Me.AxisProgrammed.TabIndex = 0
        '
        'ProgramStatus
        '
        Me.ProgramStatus.Location = New System.Drawing.Point(12, 391)
        Me.ProgramStatus.Name = "ProgramStatus"
        Me.ProgramStatus.ReadOnly = True
        Me.ProgramStatus.Size = New System.Drawing.Size(936, 20)
        Me.ProgramStatus.TabIndex = 12
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 423)
        Me.Controls.Add(Me.ProgramStatus)
        Me.Controls.Add(Me.GroupBox33)
        Me.Controls.Add(Me.ProgramAxisConfiguration)
        Me.Controls.Add(Me.ProgramBoardConfiguration)
        Me.Controls.Add(Me.SaveToDisk)
        Me.Controls.Add(Me.LoadFromDisk)
        Me.Controls.Add(Me.EraseConfiguration)
        Me.Controls.Add(Me.WriteConfiguration)
        Me.Controls.Add(Me.ReadConfiguration)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Configuration Programmer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.DUXAxisTab.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.YAxisTab.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.ZAxisTab.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox61.PerformLayout()
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox60.PerformLayout()
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SerialPortBoard As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgramStatus As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents serial_number As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents BoardRevision As System.Windows.Forms.TextBox
    Friend WithEvents LoadFromDisk As System.Windows.Forms.Button
    Friend WithEvents SaveToDisk As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents SerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents ReadConfiguration As System.Windows.Forms.Button
    Friend WithEvents WriteConfiguration As System.Windows.Forms.Button
    Friend WithEvents EraseConfiguration As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents COMPort As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents UserBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents BoardType As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents UserBoardAddress As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents FirmwareVersion As System.Windows.Forms.TextBox
    Friend WithEvents ExtendedAddressEnable As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents BoardProgrammed As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents LED As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Radix As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ExtendedAddress As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RTOS As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TXDValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RXDValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Baudrate As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox34 As System.Windows.Forms.GroupBox
    Friend WithEvents BoardAddress As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents AxisProgrammed As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents DUXAxisTab As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents XMotorMovement As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents XDecayControl As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents XPrescaler As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents XIdleCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents XSoftLimit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents XMotorCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents XSoftHighLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents XMotorDelay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents XSteppingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents XSoftLowLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents XSlope As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents XEndVelocity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents XBeginVelocity As System.Windows.Forms.TextBox
    Friend WithEvents YAxisTab As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents YMotorMovement As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents YDecayControl As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents YPrescaler As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents YIdleCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents YSoftLimit As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents YMotorCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents YSoftHighLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents YMotorDelay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents YSteppingMode As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox46 As System.Windows.Forms.GroupBox
    Friend WithEvents YSoftLowLimit As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox47 As System.Windows.Forms.GroupBox
    Friend WithEvents YSlope As System.Windows.Forms.TextBox
End Class
