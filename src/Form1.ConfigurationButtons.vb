' Handles the Read, Erase and Write buttons, which move configuration settings between this form
' and a board on a serial port, and three menu handlers. Read can first scan seven baud rates: it
' sends a probe at each rate and asks scan_for_board whether a board replied, then calls
' read_configuration. Erase and Write act only after a read has left selrodor_parameters_read at
' -1 and found_board above zero. Before each SendCommand they pick a per-axis command prefix from
' found_board and axis_count. Each button ends in a similar status block that sets ProgramStatus,
' beeps, and enables Load and Save only on success. The port, the flags and the prefix strings are
' shared form fields that these handlers read and rewrite in turn.
Imports System.IO.IsolatedStorage
Imports System.IO.Ports
Imports Microsoft
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Configuration Programmer Controls"

    '************************************************************
    '** READ Current Board Configuration Parameters Click Area **
    '************************************************************
    Private Sub ReadConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadConfiguration.Click

        ' The flag is cleared at the start, so only the read done by this click can set it back to
        ' -1. The COM-port and scan exits below leave it at 0.
        selrodor_parameters_read = 0

        '--- No COM Port has been selected ------------
        If COMPort.SelectedItem = "" Then
            ' Without a port name nothing can be opened, so the handler stops here. DoEvents lets
            ' the message paint before the error signal, which is two beeps 400 ms apart and is
            ' used by every failure path in this file.
            ProgramStatus.Text = "ERROR: Please select COM Port"
            My.Application.DoEvents()
            Beep()
            Sleep(400)
            Beep()
            Exit Sub
        End If 'End of: No BOARD COM Port has been selected

        'Set Extended Address MODE
        If Me.ExtendedAddressEnable.CheckState = CheckState.Checked Then
            ' -1 is the Integer form of True. The probe in the scan tests for exactly -1 to choose
            ' GGG* over GG*.
            extended_address_enabled = -1
        Else
            extended_address_enabled = 0
        End If

        '--- No Board Baudrate has been selected ------------
        If UserBaudRate.SelectedItem = "" Then

            ' The scan runs only when no baud rate is picked; with a rate picked, the read goes
            ' straight to that rate. Each scan step writes its rate into UserBaudRate, and a scan
            ' that fails clears it again, so the next click scans anew.
            ProgramStatus.Text = "Starting Scan for Board"

            'Blank out the old values found in the Board and Axis(es) Programmer
            BoardRevision.Text = ""
            serial_number.Text = ""
            BoardAddress.Text = ""
            Baudrate.SelectedText = ""
            RXDValue.Text = ""
            TXDValue.Text = ""
            RTOS.SelectedText = ""
            ExtendedAddress.SelectedText = ""
            Radix.SelectedText = ""
            LED.SelectedText = ""
            BoardType.Text = ""
            FirmwareVersion.Text = ""

            ' Each axis group is blanked the same way. Text boxes are emptied and every drop-down
            ' goes back to index 0, which Write later sends as D for soft limit and movement and
            ' as 0 for stepping mode.
            XBeginVelocity.Text = ""
            XEndVelocity.Text = ""
            XSlope.Text = ""
            XSoftLowLimit.Text = ""
            XSoftHighLimit.Text = ""
            XSoftLimit.SelectedIndex = 0
            XMotorCurrent.Text = ""
            XIdleCurrent.Text = ""
            XDecayControl.Text = ""
            XMotorDelay.Text = ""
            XPrescaler.Text = ""
            XSteppingMode.SelectedIndex = 0
            XMotorMovement.SelectedIndex = 0

            YBeginVelocity.Text = ""
            YEndVelocity.Text = ""
            YSlope.Text = ""
            YSoftLowLimit.Text = ""
            YSoftHighLimit.Text = ""
            YSoftLimit.SelectedIndex = 0
            YMotorCurrent.Text = ""
            YIdleCurrent.Text = ""
            YDecayControl.Text = ""
            YMotorDelay.Text = ""
            YPrescaler.Text = ""
            YSteppingMode.SelectedIndex = 0
            YMotorMovement.SelectedIndex = 0

            ZBeginVelocity.Text = ""
            ZEndVelocity.Text = ""
            ZSlope.Text = ""
            ZSoftLowLimit.Text = ""
            ZSoftHighLimit.Text = ""
            ZSoftLimit.SelectedIndex = 0
            ZMotorCurrent.Text = ""
            ZIdleCurrent.Text = ""
            ZDecayControl.Text = ""
            ZMotorDelay.Text = ""
            ZPrescaler.Text = ""
            ZSteppingMode.SelectedIndex = 0
            ZMotorMovement.SelectedIndex = 0

            'Disable Load and Save buttons until valid board is found
            LoadFromDisk.Enabled = False
            SaveToDisk.Enabled = False

            'Disable a bunch of programmer stuff until valid board is found
            BoardRevision.Enabled = False
            serial_number.Enabled = False
            BoardAddress.Enabled = False
            Baudrate.Enabled = False
            RXDValue.Enabled = False
            TXDValue.Enabled = False
            RTOS.Enabled = False
            ExtendedAddress.Enabled = False
            Radix.Enabled = False
            LED.Enabled = False
            BoardType.Enabled = False

            ' Lets the blanked fields and disabled controls repaint before the blocking scan
            ' starts.
            My.Application.DoEvents()

            ' The selected item is used as the port name. With CR as NewLine, any line-based read
            ' or write on this port ends on a carriage return.
            SerialPortBoard.PortName = COMPort.SelectedItem
            SerialPortBoard.NewLine = Chr(13)

            ' Closing here makes the Open inside the loop run on the first pass, so the scan
            ' starts from a known closed port.
            SerialPortBoard.Close()

            ' find_baud indexes the rate list below, 0 to 6. scan is the loop flag and becomes 1
            ' only when scan_for_board reports a board.
            find_baud = 0

            scan = 0
            ' The loop ends only when a board is found (scan = 1), or through an Exit Sub once
            ' find_baud passes 6 or the port fails to open, so at most seven rates are tried.
            While (scan = 0)

                'select next baudrate
                If find_baud = 0 Then
                    ' The rate written into UserBaudRate is also what the BaudRate assignment
                    ' below reads. After a board is found it stays selected, so later clicks skip
                    ' the scan. Example: the third pass, with find_baud = 2, tries 38400.
                    UserBaudRate.SelectedItem = "9600"
                ElseIf find_baud = 1 Then
                    UserBaudRate.SelectedItem = "19200"
                ElseIf find_baud = 2 Then
                    UserBaudRate.SelectedItem = "38400"
                ElseIf find_baud = 3 Then
                    UserBaudRate.SelectedItem = "57600"
                ElseIf find_baud = 4 Then
                    UserBaudRate.SelectedItem = "115200"
                ElseIf find_baud = 5 Then
                    UserBaudRate.SelectedItem = "230400"
                ElseIf find_baud = 6 Then
                    UserBaudRate.SelectedItem = "460800"
                Else
                    ' Reached on the eighth pass, after 460800 failed. The port is closed here
                    ' because the Exit Sub skips the status block and the final Close at the end
                    ' of the handler.
                    ProgramStatus.Text = "Board NOT found, Operation Complete"
                    SerialPortBoard.Close()
                    UserBaudRate.SelectedIndex = -1
                    Beep()
                    Sleep(400)
                    Beep()
                    My.Application.DoEvents()
                    Exit Sub
                End If

                'try out the new baudrate
                SerialPortBoard.BaudRate = UserBaudRate.SelectedItem

                ' The port is opened on the first pass only; later passes change BaudRate on the
                ' port that is already open. A failed Open shows a message and ends the read.
                If ((scan = 0) And (Not SerialPortBoard.IsOpen)) Then
                    If Not SerialPortBoard.IsOpen Then
                        Try
                            SerialPortBoard.Open()
                        Catch ex As Exception
                            MessageBox.Show("Could NOT Open COM Port for board communications") 'Required when the COM Port is incorrectly 
                            ' Clearing the rate makes the next click scan from 9600 again instead
                            ' of reusing a rate that never reached the board.
                            UserBaudRate.SelectedIndex = -1
                            Exit Sub
                        End Try
                    End If
                End If

                ' Drops bytes left from the previous rate, so the reply checked below can only
                ' come from this rate's probe.
                SerialPortBoard.DiscardInBuffer()
                SerialPortBoard.DiscardOutBuffer()

                ' The probe string follows the extended-address check box read above.
                ' RawSendCommand gets -1 in both forms, as in the Erase handler.
                If (extended_address_enabled = -1) Then
                    RawSendCommand("GGG*", -1)
                Else
                    RawSendCommand("GG*", -1)
                End If

                ' Gives the board 300 ms to answer before scan_for_board looks for a reply, so
                ' each rate that fails costs at least this wait.
                Sleep(300)

                ProgramStatus.Text = ("Baud Rate Scan at: " + Str(SerialPortBoard.BaudRate))
                My.Application.DoEvents()
                ' Only -1 counts as found, and any other value moves on to the next rate. Example:
                ' no reply at 9600 or 19200 but a reply at 38400 ends the loop with find_baud = 2
                ' and UserBaudRate showing 38400.
                If (scan_for_board() = -1) Then
                    ProgramStatus.Text = "Board found, Operation Complete"
                    Beep()
                    scan = 1
                Else
                    scan = 0
                    find_baud = (find_baud + 1)
                End If

            End While

        End If 'End of: No BOARD Baudarate has been selected

        ' Runs whether or not the scan ran. The status block below uses found_board and
        ' selrodor_parameters_read as they stand after this call.
        read_configuration()

        '--- No Board FOUND After Reading Current Configuration ------------
        If found_board = 0 Then
            ' The four branches cover found_board 0, a completed read with a board, a board with
            ' no read, and anything else. Each branch rewrites the flag so the Load/Save gate
            ' below sees that outcome.
            ProgramStatus.Text = "No Board Found"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        ElseIf selrodor_parameters_read = -1 And found_board > 0 Then
            ProgramStatus.Text = "Operation Complete"
            Beep()
            selrodor_parameters_read = -1
        ElseIf selrodor_parameters_read = 0 And found_board > 0 Then
            ProgramStatus.Text = "No Read Operation Performed!"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        Else
            ' Reached when found_board is negative, or when found_board is positive but
            ' selrodor_parameters_read holds a value other than -1 or 0.
            ProgramStatus.Text = "Operation ERROR"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        End If

        ' Load and Save stay usable only after a read that left selrodor_parameters_read at -1.
        If selrodor_parameters_read = -1 Then
            LoadFromDisk.Enabled = True
            SaveToDisk.Enabled = True
        Else
            LoadFromDisk.Enabled = False
            SaveToDisk.Enabled = False
        End If

        My.Application.DoEvents()
        ' Read always closes the port here, so Erase and Write have to reopen it themselves.
        SerialPortBoard.Close()
    End Sub
    ''' <summary>
    ''' Sends #CE (board settings) and #AE (axis settings), each only when its check box is ticked,
    ''' to every axis the earlier read reported, then reads the board back. Nothing is sent unless a
    ''' read succeeded, but the status block still runs and reports the outcome.
    ''' </summary>
    Private Sub EraseConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseConfiguration.Click

        ' Shown before the read check, so this text appears briefly even when nothing will be
        ' erased.
        ProgramStatus.Text = "Erasing Board Configuration Parameters"
        My.Application.DoEvents()

        If selrodor_parameters_read = -1 And found_board > 0 Then

            ' Read closed the port, so it is reopened here. If Open fails the handler returns
            ' before the status block, and Load and Save keep their previous state.
            If Not SerialPortBoard.IsOpen Then
                Try
                    SerialPortBoard.Open()
                Catch ex As Exception
                    MessageBox.Show("Could NOT Open COM Port for board communications") 'Required when the COM Port is incorrectly 
                    Exit Sub
                End Try
            End If

            ' Val takes the leading number in the text and gives 0 for empty or non-numeric input.
            ' The result goes through fix_address into both prefixes.
            board_address = Val(UserBoardAddress.Text)

            ' Each branch sets an upper-case command prefix and the same letter in lower case as
            ' the response prefix before SendCommand. found_board 1, 2 or 3 with one axis picks X,
            ' Y or Z; found_board 4 picks D and 5 picks U whatever axis_count is.
            If (found_board = 1 And axis_count = 1) Then

                command_prefix_string = "X" & fix_address(board_address)
                check_response_prefix_string = "x" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    ' The 100 ms pause after #CE separates it from the #AE that may follow to the
                    ' same prefix.
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

            ElseIf (found_board = 2 And axis_count = 1) Then

                command_prefix_string = "Y" & fix_address(board_address)
                check_response_prefix_string = "y" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

            ElseIf (found_board = 3 And axis_count = 1) Then

                command_prefix_string = "Z" & fix_address(board_address)
                check_response_prefix_string = "z" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

            ElseIf (found_board = 1 And axis_count > 1) Then

                ' This is the multi-axis path for found_board 1: X first, then Y, then Z only when
                ' axis_count is exactly 3. Example: axis_count 2 erases X then Y, and 3 adds Z.
                command_prefix_string = "X" & fix_address(board_address)
                check_response_prefix_string = "x" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

                If (axis_count >= 2) Then
                    ' The prefixes are rewritten for each axis. Whichever was set last, Y or Z, is
                    ' left in command_prefix_string for any handler that runs later.
                    command_prefix_string = "Y" & fix_address(board_address)
                    check_response_prefix_string = "y" & fix_address(board_address)
                    If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                        SendCommand("#CE", 0)
                        Sleep(100)
                        BoardProgrammed.Text = "Not Programmed"
                    End If
                    If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                        SendCommand("#AE", 0)
                        Sleep(100)
                    End If
                End If

                If (axis_count = 3) Then
                    command_prefix_string = "Z" & fix_address(board_address)
                    check_response_prefix_string = "z" & fix_address(board_address)
                    If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                        SendCommand("#CE", 0)
                        Sleep(100)
                        BoardProgrammed.Text = "Not Programmed"
                    End If
                    If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                        SendCommand("#AE", 0)
                        Sleep(100)
                    End If
                End If

            ElseIf (found_board = 4) Then

                ' found_board 4 and 5 ignore axis_count and send to one prefix only.
                command_prefix_string = "D" & fix_address(board_address)
                check_response_prefix_string = "d" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

            ElseIf (found_board = 5) Then

                command_prefix_string = "U" & fix_address(board_address)
                check_response_prefix_string = "u" & fix_address(board_address)
                If ProgramBoardConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#CE", 0)
                    Sleep(100)
                    BoardProgrammed.Text = "Not Programmed"
                End If
                If ProgramAxisConfiguration.CheckState = CheckState.Checked Then
                    SendCommand("#AE", 0)
                    AxisProgrammed.Text = "Not Programmed"
                End If

            Else
                ' Reached when found_board is outside 1 to 5, or is 2 or 3 with axis_count other
                ' than 1, or is 1 with axis_count below 1. Clearing the flag sends the status
                ' block below to its no-read branch when found_board is positive.
                ProgramStatus.Text = "No Board Found"
                Beep()
                Sleep(400)
                Beep()
                selrodor_parameters_read = 0
            End If
        End If

        '--- No Board FOUND After Reading Current Configuration ------------
        If found_board = 0 Then
            ProgramStatus.Text = "No Board Found"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        ElseIf selrodor_parameters_read = -1 And found_board > 0 Then
            ' After the erase commands, GGf999 goes out raw. After a 500 ms pause
            ' read_configuration runs, the same call Read makes, before the success status is set.
            RawSendCommand("GGf999", -1)
            Sleep(500)
            read_configuration()
            ProgramStatus.Text = "Operation Complete"
            Beep()
            selrodor_parameters_read = -1
        ElseIf selrodor_parameters_read = 0 And found_board > 0 Then
            ProgramStatus.Text = "No Read Operation Performed!"
            Beep()
            Sleep(400)
            Beep()
            ' This branch also covers a first-level check that failed, since the erase sends above
            ' were skipped.
            selrodor_parameters_read = 0
        Else
            ProgramStatus.Text = "Operation ERROR"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        End If

        If selrodor_parameters_read = -1 Then
            LoadFromDisk.Enabled = True
            SaveToDisk.Enabled = True
        Else
            LoadFromDisk.Enabled = False
            SaveToDisk.Enabled = False
        End If

        My.Application.DoEvents()
        ' This Close is reached in every Erase path past the port open, including the paths where
        ' the port was never opened here.
        SerialPortBoard.Close()

    End Sub
    ''' <summary>
    ''' Sends the form's values to the board. Board settings go per axis as #CE, then numbered #CS
    ''' settings, then #CP; axis settings go as #AE, then numbered #AS settings, then #AP. Each
    ''' group is sent only when its check box is ticked and its own flag (cd_found, ad_foundx,
    ''' ad_foundy or ad_foundz) is -1.
    ''' </summary>
    Private Sub WriteConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteConfiguration.Click

        If selrodor_parameters_read = -1 And found_board > 0 Then

            ProgramStatus.Text = "Programming Board Configuration Parameters"

            ' The port is reopened because Read and Erase close it at their end. A failed Open
            ' returns before the status block.
            If Not SerialPortBoard.IsOpen Then
                Try
                    SerialPortBoard.Open()
                Catch ex As Exception
                    MessageBox.Show("Could NOT Open COM Port for board communications") 'Required when the COM Port is incorrectly 
                    Exit Sub
                End Try
            End If

            ' Val gives 0 for empty or non-numeric text. The number feeds fix_address for each
            ' prefix below.
            board_address = Val(UserBoardAddress.Text)

            My.Application.DoEvents()

            'One X-axes and two or three Y-axes
            If (found_board = 1 And axis_count > 1) Then

                ' Only found_board 1 has a multi-axis path. Any board with axis_count 1 takes the
                ' later branch, and every other combination sends nothing.
                command_prefix_string = "X" & fix_address(board_address)
                check_response_prefix_string = "x" & fix_address(board_address)
                'send x-axis Configuration settings
                If (ProgramBoardConfiguration.CheckState = CheckState.Checked And cd_found = -1) Then
                    SendCommand("#CE", 0)
                    Sleep(100)

                    ' Two-state settings are sent as letters. Index 0 of a drop-down sends D; any
                    ' other index sends H for Radix and E for RTOS, ExtendedAddress, soft limit
                    ' and movement.
                    If (Radix.SelectedIndex = 0) Then
                        SendCommand("#CS0,D", 0)
                    Else
                        SendCommand("#CS0,H", 0)
                    End If

                    SendCommand("#CS1," & BoardAddress.Text, 0)
                    ' Str puts a leading space before a non-negative number, and Mid from position
                    ' 2 removes it. Example: Baudrate index 3 gives Str = " 3", which sends
                    ' #CS2,3.
                    SendCommand("#CS2," & Mid(Str(Baudrate.SelectedIndex), 2, Len(Str(Baudrate.SelectedIndex))), 0)
                    SendCommand("#CS3," & Mid(Str(LED.SelectedIndex), 2, Len(Str(LED.SelectedIndex))), 0)

                    If RTOS.SelectedIndex = 0 Then
                        SendCommand("#CS5,D", 0)
                    Else
                        SendCommand("#CS5,E", 0)
                    End If

                    If (ExtendedAddress.SelectedIndex = 0) Then
                        SendCommand("#CS7,D", 0)
                    Else
                        SendCommand("#CS7,E", 0)
                    End If

                    'Save the updated the configuration.
                    SendCommand("#CP", 0)
                    Sleep(100)

                End If
                'send x-axis Axis Configuration settings
                If (ProgramAxisConfiguration.CheckState = CheckState.Checked And ad_foundx = -1) Then
                    SendCommand("#AE", 0)
                    Sleep(100)

                    ' Text boxes go out as typed, with no range or number check here. An empty box
                    ' sends the command with nothing after the comma.
                    SendCommand("#AS0," & XBeginVelocity.Text, 0)
                    SendCommand("#AS1," & XEndVelocity.Text, 0)
                    SendCommand("#AS2," & XSlope.Text, 0)
                    SendCommand("#AS3," & XSoftLowLimit.Text, 0)
                    SendCommand("#AS4," & XSoftHighLimit.Text, 0)

                    If XSoftLimit.SelectedIndex = 0 Then
                        SendCommand("#AS5,D", 0)
                    Else
                        SendCommand("#AS5,E", 0)
                    End If

                    SendCommand("#AS13," & XMotorCurrent.Text, 0)
                    SendCommand("#AS14," & XIdleCurrent.Text, 0)
                    SendCommand("#AS15," & XDecayControl.Text, 0)
                    SendCommand("#AS16," & XMotorDelay.Text, 0)
                    SendCommand("#AS17," & XPrescaler.Text, 0)
                    ' The stepping mode is sent as its drop-down index, trimmed like the board
                    ' baud rate. Example: index 2 sends #AS18,2.
                    SendCommand("#AS18," & Mid(Str(XSteppingMode.SelectedIndex), 2, Len(Str(XSteppingMode.SelectedIndex))), 0)

                    If (XMotorMovement.SelectedIndex = 0) Then
                        SendCommand("#AS19,D", 0)
                    Else
                        SendCommand("#AS19,E", 0)
                    End If

                    'Save the newly programmed values to memory
                    SendCommand("#AP", 0)
                    Sleep(100)

                End If

                ' Y receives the same board settings as X. Board settings are sent once for each
                ' axis prefix, not once for the board.
                command_prefix_string = "Y" & fix_address(board_address)
                check_response_prefix_string = "y" & fix_address(board_address)
                'send y-axis Configuration settings
                If (ProgramBoardConfiguration.CheckState = CheckState.Checked And cd_found = -1) Then
                    SendCommand("#CE", 0)
                    Sleep(100)

                    If (Radix.SelectedIndex = 0) Then
                        SendCommand("#CS0,D", 0)
                    Else
                        SendCommand("#CS0,H", 0)
                    End If

                    SendCommand("#CS1," & BoardAddress.Text, 0)
                    SendCommand("#CS2," & Mid(Str(Baudrate.SelectedIndex), 2, Len(Str(Baudrate.SelectedIndex))), 0)
                    SendCommand("#CS3," & Mid(Str(LED.SelectedIndex), 2, Len(Str(LED.SelectedIndex))), 0)

                    If RTOS.SelectedIndex = 0 Then
                        SendCommand("#CS5,D", 0)
                    Else
                        SendCommand("#CS5,E", 0)
                    End If

                    If (ExtendedAddress.SelectedIndex = 0) Then
                        SendCommand("#CS7,D", 0)
                    Else
                        SendCommand("#CS7,E", 0)
                    End If

                    'Save the updated the configuration.
                    SendCommand("#CP", 0)
                    Sleep(100)

                    BoardProgrammed.Text = "Programmed"

                End If
                'send y-axis Axis Configuration settings
                If (ProgramAxisConfiguration.CheckState = CheckState.Checked And ad_foundy = -1) Then
                    SendCommand("#AE", 0)
                    Sleep(100)

                    SendCommand("#AS0," & YBeginVelocity.Text, 0)
                    SendCommand("#AS1," & YEndVelocity.Text, 0)
                    SendCommand("#AS2," & YSlope.Text, 0)
                    SendCommand("#AS3," & YSoftLowLimit.Text, 0)
                    SendCommand("#AS4," & YSoftHighLimit.Text, 0)

                    If YSoftLimit.SelectedIndex = 0 Then
                        SendCommand("#AS5,D", 0)
                    Else
                        SendCommand("#AS5,E", 0)
                    End If

                    SendCommand("#AS13," & YMotorCurrent.Text, 0)
                    SendCommand("#AS14," & YIdleCurrent.Text, 0)
                    SendCommand("#AS15," & YDecayControl.Text, 0)
                    SendCommand("#AS16," & YMotorDelay.Text, 0)
                    SendCommand("#AS17," & YPrescaler.Text, 0)
                    SendCommand("#AS18," & Mid(Str(YSteppingMode.SelectedIndex), 2, Len(Str(YSteppingMode.SelectedIndex))), 0)

                    If (YMotorMovement.SelectedIndex = 0) Then
                        SendCommand("#AS19,D", 0)
                    Else
                        SendCommand("#AS19,E", 0)
                    End If

                    'Save the newly programmed values to memory
                    SendCommand("#AP", 0)
                    AxisProgrammed.Text = "Programmed"

                End If

                'Optional third axis - 'z' if found
                If (axis_count = 3) Then
                    ' Z is handled only when axis_count is exactly 3, with the same settings order
                    ' as X and Y.
                    command_prefix_string = "Z" & fix_address(board_address)
                    check_response_prefix_string = "z" & fix_address(board_address)
                    'send z-axis Configuration settings
                    If (ProgramBoardConfiguration.CheckState = CheckState.Checked And cd_found = -1) Then
                        SendCommand("#CE", 0)
                        Sleep(100)

                        If (Radix.SelectedIndex = 0) Then
                            SendCommand("#CS0,D", 0)
                        Else
                            SendCommand("#CS0,H", 0)
                        End If

                        SendCommand("#CS1," & BoardAddress.Text, 0)
                        SendCommand("#CS2," & Mid(Str(Baudrate.SelectedIndex), 2, Len(Str(Baudrate.SelectedIndex))), 0)
                        SendCommand("#CS3," & Mid(Str(LED.SelectedIndex), 2, Len(Str(LED.SelectedIndex))), 0)

                        If RTOS.SelectedIndex = 0 Then
                            SendCommand("#CS5,D", 0)
                        Else
                            SendCommand("#CS5,E", 0)
                        End If

                        If (ExtendedAddress.SelectedIndex = 0) Then
                            SendCommand("#CS7,D", 0)
                        Else
                            SendCommand("#CS7,E", 0)
                        End If

                        'Save the updated the configuration.
                        SendCommand("#CP", 0)
                        Sleep(100)

                        BoardProgrammed.Text = "Programmed"

                    End If
                    'send z-axis Axis Configuration settings
                    If (ProgramAxisConfiguration.CheckState = CheckState.Checked And ad_foundz = -1) Then
                        SendCommand("#AE", 0)
                        Sleep(100)

                        SendCommand("#AS0," & ZBeginVelocity.Text, 0)
                        SendCommand("#AS1," & ZEndVelocity.Text, 0)
                        SendCommand("#AS2," & ZSlope.Text, 0)
                        SendCommand("#AS3," & ZSoftLowLimit.Text, 0)
                        SendCommand("#AS4," & ZSoftHighLimit.Text, 0)

                        If ZSoftLimit.SelectedIndex = 0 Then
                            SendCommand("#AS5,D", 0)
                        Else
                            SendCommand("#AS5,E", 0)
                        End If

                        SendCommand("#AS13," & ZMotorCurrent.Text, 0)
                        SendCommand("#AS14," & ZIdleCurrent.Text, 0)
                        SendCommand("#AS15," & ZDecayControl.Text, 0)
                        SendCommand("#AS16," & ZMotorDelay.Text, 0)
                        SendCommand("#AS17," & ZPrescaler.Text, 0)
                        SendCommand("#AS18," & Mid(Str(ZSteppingMode.SelectedIndex), 2, Len(Str(ZSteppingMode.SelectedIndex))), 0)

                        If (ZMotorMovement.SelectedIndex = 0) Then
                            SendCommand("#AS19,D", 0)
                        Else
                            SendCommand("#AS19,E", 0)
                        End If

                        'Save the newly programmed values to memory
                        SendCommand("#AP", 0)
                        AxisProgrammed.Text = "Programmed"

                    End If

                End If

            ElseIf (axis_count = 1) Then

                'send Single Configuration settings or Table Configuration - Boards with no axis data and no second bank of UART receiver buffers
                If (ProgramBoardConfiguration.CheckState = CheckState.Checked And cd_found = -1) Then

                    ' This branch sets no prefix. Its commands use command_prefix_string as it
                    ' stands when the handler starts.
                    SendCommand("#CE", 0)
                    Sleep(100)

                    If (Radix.SelectedIndex = 0) Then
                        SendCommand("#CS0,D", 0)
                    Else
                        SendCommand("#CS0,H", 0)
                    End If

                    SendCommand("#CS1," & BoardAddress.Text, 0)
                    SendCommand("#CS2," & Mid(Str(Baudrate.SelectedIndex), 2, Len(Str(Baudrate.SelectedIndex))), 0)
                    SendCommand("#CS3," & Mid(Str(LED.SelectedIndex), 2, Len(Str(LED.SelectedIndex))), 0)
                    ' #CS4 is sent only on this single-axis path. The RXD and TXD texts are joined
                    ' with no separator; example: 1 and 2 send #CS4,12.
                    SendCommand("#CS4," & RXDValue.Text & TXDValue.Text, 0)

                    If RTOS.SelectedIndex = 0 Then
                        SendCommand("#CS5,D", 0)
                    Else
                        SendCommand("#CS5,E", 0)
                    End If

                    If (ExtendedAddress.SelectedIndex = 0) Then
                        SendCommand("#CS7,D", 0)
                    Else
                        SendCommand("#CS7,E", 0)
                    End If

                    'Save the updated the configuration.
                    SendCommand("#CP", 0)
                    Sleep(100)

                    BoardProgrammed.Text = "Programmed"

                End If
                If (ProgramAxisConfiguration.CheckState = CheckState.Checked And ad_foundx = -1) Then

                    ' For board_type 43 the axis settings are written without clearing them with
                    ' #AE first. Every other type gets #AE and a 100 ms pause.
                    If board_type <> 43 Then
                        'delete the current axis configuration settings
                        SendCommand("#AE", 0)
                        Sleep(100)
                    End If

                    SendCommand("#AS0," & XBeginVelocity.Text, 0)
                    SendCommand("#AS1," & XEndVelocity.Text, 0)
                    SendCommand("#AS2," & XSlope.Text, 0)
                    SendCommand("#AS3," & XSoftLowLimit.Text, 0)
                    SendCommand("#AS4," & XSoftHighLimit.Text, 0)

                    If XSoftLimit.SelectedIndex = 0 Then
                        SendCommand("#AS5,D", 0)
                    Else
                        SendCommand("#AS5,E", 0)
                    End If

                    SendCommand("#AS13," & XMotorCurrent.Text, 0)
                    SendCommand("#AS14," & XIdleCurrent.Text, 0)
                    SendCommand("#AS15," & XDecayControl.Text, 0)
                    SendCommand("#AS16," & XMotorDelay.Text, 0)
                    SendCommand("#AS17," & XPrescaler.Text, 0)
                    SendCommand("#AS18," & Mid(Str(XSteppingMode.SelectedIndex), 2, Len(Str(XSteppingMode.SelectedIndex))), 0)

                    If (XMotorMovement.SelectedIndex = 0) Then
                        SendCommand("#AS19,D", 0)
                    Else
                        SendCommand("#AS19,E", 0)
                    End If

                    'Save the newly programmed values to memory
                    SendCommand("#AP", 0)
                    ' AxisProgrammed changes after #AP is sent. The board's reply is not checked
                    ' in this handler.
                    AxisProgrammed.Text = "Programmed"

                End If
            End If

            My.Application.DoEvents()
            ' The port is closed before the status block, so the read_configuration call below
            ' starts with it closed.
            SerialPortBoard.Close()

        End If

        '--- No Board FOUND After Reading Current Configuration ------------
        If found_board = 0 Then
            ProgramStatus.Text = "No Board Found"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        ElseIf selrodor_parameters_read = -1 And found_board > 0 Then
            ProgramStatus.Text = "Operation Complete"
            Beep()
            selrodor_parameters_read = -1
            ' Reads the board back after writing. It runs after the flag and the status text are
            ' set, so whatever it leaves in selrodor_parameters_read is what the gate below tests.
            read_configuration()
        ElseIf selrodor_parameters_read = 0 And found_board > 0 Then
            ProgramStatus.Text = "No Read Operation Performed!"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        Else
            ProgramStatus.Text = "Operation ERROR"
            Beep()
            Sleep(400)
            Beep()
            selrodor_parameters_read = 0
        End If

        ' As in Read and Erase, Load and Save are enabled only while the flag is -1.
        If selrodor_parameters_read = -1 Then
            LoadFromDisk.Enabled = True
            SaveToDisk.Enabled = True
        Else
            LoadFromDisk.Enabled = False
            SaveToDisk.Enabled = False
        End If

    End Sub
#End Region
#Region "Menu Strip Management"

    'EXIT MENU
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Timer1 is stopped and the serial port closed before Me.Close, so the form closes with
        ' both already shut down.
        Timer1.Enabled = False
        SerialPortBoard.Close()
        Me.Close()
    End Sub

    'ABOUT MENU
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog is modal, so the main form waits until the About box closes.
        My.Forms.AboutBox1.ShowDialog()
    End Sub

    'HELP MENU
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Also modal: the main form waits until Help is closed.
        My.Forms.Help.ShowDialog()
    End Sub
#End Region

End Class
