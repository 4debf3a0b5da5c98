' Finds a controller board on the serial port, identifies it and sets up the form for it.
' initialize_dialog clears the form state and reopens SerialPortBoard with the chosen port and
' baud rate. It then sends GG* or GGG* and calls scan_for_board. scan_for_board tries the command
' prefixes X, D, U, Y and Z in that order. For each prefix it probes addresses 0–15 (0–255 with
' extended addressing), or only the user's address, and it stops at the first board that answers.
' The board's versions, options, type, revision, serial number and prefix are left in form fields,
' and found_board records which prefix answered.
Imports System.IO
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns -1 when some prefix and address answered and 0 when none did. The caller in this
    ''' file ignores the value and relies on the form fields the scan leaves behind: found_board,
    ''' board_type, axis_count, the two prefix strings and the text boxes.
    ''' </summary>
    Private Function scan_for_board() As Integer

        ProgramStatus.Text = "Finding Board Type"
        ' DoEvents lets the status label repaint before the scan blocks the UI thread with serial
        ' exchanges.
        My.Application.DoEvents()

        ' The flag is raised for the length of the scan and lowered again just before the result
        ' is reported.
        board_scan_inprogress = -1

        ' Everything a probe can fill is reset first, so a query that fails leaves a blank or 0
        ' rather than a value from an earlier scan.
        version_number1 = ""
        version_number2 = ""
        version_number3 = ""
        found_board = 0
        board_type = 0
        multiaxis_controller = 0

        BoardTypeString = ""
        raw_option6 = 0
        option6 = 0
        raw_option5 = 0
        command_prefix_string = ""
        check_response_prefix_string = ""

        BoardAddress.Text = ""
        FirmwareVersion.Text = ""

        board_address = 0
        found_board = 0
        axis_count = 0
        done = 0

        While done = 0

            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If

            If UserBoardAddress.Text <> "" Then
                done = 1

            ElseIf extended_address_enabled = -1 Then

                If done = 0 And board_address < 255 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If

            ElseIf done = 0 And board_address < 15 Then
                board_address = board_address + 1
            Else
                done = 1
            End If

        End While
        done = 0

        ' Each prefix block runs only while found_board is still 0, so a board that answers
        ' several prefixes is taken under the first one in the order X, D, U, Y, Z.
        If found_board = 0 Then
            board_address = 0

            ' A user-given address is used as the start. Val reads its leading digits, so "12"
            ' probes 12 and non-numeric text probes 0; the stepping code below then ends the loop
            ' after that single probe.
            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If
            Do
                ' The bare prefix-and-address command is the presence test. The identification
                ' queries below are sent only when SendCommand returns -1 for it.
                If SendCommand("X" & fix_address(board_address), 0) = -1 Then

                    SendCommand("X" & fix_address(board_address) & "N+0HL", -1)

                    ' The three version replies are kept as strings in version_number1, 2 and 3;
                    ' fix_version_number uses them at the end of the scan.
                    If SendCommand("X" & fix_address(board_address) & "v0", 0) = -1 Then
                        version_number1 = response_string
                    End If

                    If SendCommand("X" & fix_address(board_address) & "v1", 0) Then
                        board_type = Val(response_string)
                    End If

                    If SendCommand("X" & fix_address(board_address) & "v4", 0) = -1 Then
                        version_number2 = response_string
                    End If

                    If SendCommand("X" & fix_address(board_address) & "v9", 0) = -1 Then
                        version_number3 = response_string
                    End If

                    If SendCommand("X" & fix_address(board_address) & "v1B", 0) = -1 Then
                        ' Only the bit with value 8 is kept in option6: a reply value of 13 gives
                        ' 8, a value of 5 gives 0. The full value stays in raw_option6.
                        raw_option6 = numeric_value
                        option6 = numeric_value And 8
                    End If

                    If SendCommand("X" & fix_address(board_address) & "v11", 0) = -1 Then
                        raw_option5 = numeric_value
                    End If

                    ' v1 is read again after the option queries; when this read succeeds, its
                    ' reply replaces the board_type set earlier.
                    If SendCommand("X" & fix_address(board_address) & "v1", 0) = -1 Then
                        board_type = Val(response_string)
                    End If

                    ' The #BD reply is read separately from SendCommand. The 500 ms pause gives it
                    ' time to arrive before read_multiple_lines collects it, and raw_ieeprom(3)
                    ' and raw_ieeprom(4) are then taken as revision and serial number.
                    RawSendCommand("X" & fix_address(board_address) & "#BD", 0)
                    Sleep(500)

                    read_multiple_lines(10)
                    If extended_address_enabled = -1 Then extended_offset = 5 Else extended_offset = 4
                    axis_count = 1 '  Set axis count
                    ' Mid from extended_offset drops the reply prefix and "#": "x0#4B" gives "4B", and
                    ' "x00#4B" with extended addressing gives "4B" too.
                    BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))

                    ' The leading number decides first, so "10A" passes; for revision 4 the
                    ' string comparison decides, so "4B" passes and "4" does not. axis_count was
                    ' set to 1 just above, so that part of the test always holds.
                    If (axis_count > 0 And (Val(BoardRevision.Text) > 4 Or BoardRevision.Text >= "4A") And board_type < 60) Then
                        ' For these revisions, the old type codes are moved into the 60-and-up
                        ' range used for display. For example, 12 becomes 63 and so gets two axes
                        ' below. A code not listed here, such as 30, stays under 60 and ends in
                        ' the error message at the end of the scan.
                        If board_type = 18 Then
                            board_type = 62
                        ElseIf board_type = 0 Then
                            board_type = 67
                        ElseIf board_type = 12 Then
                            board_type = 63
                        ElseIf board_type = 21 Then
                            board_type = 64
                        ElseIf board_type = 43 Then
                            board_type = 82
                        ElseIf board_type = 53 Then
                            board_type = 67
                        ElseIf board_type = 54 Then
                            board_type = 69
                        End If

                        found_board = 1
                        axis_count = 1
                        ' Axis count comes from fixed sets of codes: the first set gives 2 axes,
                        ' the second 3, and any other code keeps 1.
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If

                    Else
                        ' Older revisions, and codes already at 60 or above, keep their reported
                        ' type; the axis sets still apply, so a board reporting 64 directly gets 3
                        ' axes.
                        found_board = 1
                        axis_count = 1
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If
                    End If


                    ' Later commands start with the upper-case prefix, and replies echo it in
                    ' lower case (as in "x0#4B"), so the response check uses the lower-case form.
                    command_prefix_string = "X" & fix_address(board_address)
                    check_response_prefix_string = "x" & fix_address(board_address)

                    ' With done already 1, the stepping block below neither advances board_address
                    ' nor continues, so the found address stays in board_address.
                    done = 1
                    If UserBoardAddress.Text = "" Then
                        ' Filling the address box pins later scans to this address. Str puts a
                        ' leading space before positive numbers, so 3 is shown as " 3", which Val
                        ' still reads back as 3.
                        UserBoardAddress.Text = Str(board_address)
                    End If

                End If


                ' Without a user address, the next address is tried: up to 15 normally, so 16
                ' addresses (0–15); up to 255 with extended addressing. Reaching the top address
                ' ends the loop.
                If UserBoardAddress.Text <> "" Then
                    done = 1

                ElseIf extended_address_enabled = -1 Then

                    If done = 0 And board_address < 255 Then
                        board_address = board_address + 1
                    Else
                        done = 1
                    End If

                ElseIf done = 0 And board_address < 15 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If
            Loop While done = 0
        End If

        done = 0

        If found_board = 0 Then
            board_address = 0

            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If

            Do
                ' Same probe and identification sequence as the X block, addressed with D; replies
                ' are expected to start with "d".
                If SendCommand("D" & fix_address(board_address), 0) = -1 Then

                    SendCommand("D" & fix_address(board_address) & "N+0HL", -1)
                    multiaxis_controller = 0

                    If SendCommand("D" & fix_address(board_address) & "v0", 0) = -1 Then
                        version_number1 = response_string
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v1", 0) Then
                        board_type = Val(response_string)
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v4", 0) = -1 Then
                        version_number2 = response_string
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v9", 0) = -1 Then
                        version_number3 = response_string
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v1B", 0) = -1 Then
                        raw_option6 = numeric_value
                        option6 = numeric_value And 8
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v11", 0) = -1 Then
                        raw_option5 = numeric_value
                    End If

                    If SendCommand("D" & fix_address(board_address) & "v1", 0) = -1 Then
                        board_type = Val(response_string)
                    End If

                    RawSendCommand("D" & fix_address(board_address) & "#BD", 0)
                    Sleep(500)

                    read_multiple_lines(10)
                    If extended_address_enabled = -1 Then extended_offset = 5 Else extended_offset = 4
                    axis_count = 1
                    BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))


                    If (axis_count > 0 And (Val(BoardRevision.Text) > 4 Or BoardRevision.Text >= "4A") And board_type < 60) Then
                        If board_type = 18 Then
                            board_type = 62
                        ElseIf board_type = 0 Then
                            board_type = 67
                        ElseIf board_type = 12 Then
                            board_type = 63
                        ElseIf board_type = 21 Then
                            board_type = 64
                        ElseIf board_type = 43 Then
                            board_type = 82
                        ElseIf board_type = 53 Then
                            board_type = 67
                        ElseIf board_type = 54 Then
                            board_type = 69
                        End If

                        found_board = 1
                        axis_count = 1
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If
                    Else
                        found_board = 1
                        axis_count = 1
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If
                    End If

                    ' Whatever the branches above set, a board answering to D ends with
                    ' found_board 4 and axis_count 1.
                    found_board = 4
                    axis_count = 1
                    command_prefix_string = "D" & fix_address(board_address)
                    check_response_prefix_string = "d" & fix_address(board_address)
                    done = 1

                    If UserBoardAddress.Text = "" Then
                        UserBoardAddress.Text = Str(board_address)
                    End If
                End If
                If UserBoardAddress.Text <> "" Then
                    done = 1

                ElseIf extended_address_enabled = -1 Then

                    If done = 0 And board_address < 255 Then
                        board_address = board_address + 1
                    Else
                        done = 1
                    End If
                ElseIf done = 0 And board_address < 15 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If
            Loop While done = 0
        End If


        done = 0
        If found_board = 0 Then
            board_address = 0

            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If


            Do
                ' Same sequence again with the U prefix; a board found here ends with found_board
                ' 5 and axis_count 1.
                If SendCommand("U" & fix_address(board_address), 0) = -1 Then
                    multiaxis_controller = 0

                    SendCommand("U" & fix_address(board_address) & "N+0HL", -1)

                    If SendCommand("U" & fix_address(board_address) & "v0", 0) = -1 Then
                        version_number1 = response_string
                    End If
                    If SendCommand("U" & fix_address(board_address) & "v1", 0) Then
                        board_type = Val(response_string)
                    End If

                    If SendCommand("U" & fix_address(board_address) & "v4", 0) = -1 Then
                        version_number2 = response_string
                    End If
                    If SendCommand("U" & fix_address(board_address) & "v9", 0) = -1 Then
                        version_number3 = response_string
                    End If
                    If SendCommand("U" & fix_address(board_address) & "v1B", 0) = -1 Then
                        raw_option6 = numeric_value
                        option6 = numeric_value And 8
                    End If
                    If SendCommand("U" & fix_address(board_address) & "v11", 0) = -1 Then
                        raw_option5 = numeric_value
                    End If
                    If SendCommand("U" & fix_address(board_address) & "v1", 0) = -1 Then
                        board_type = Val(response_string)
                    End If

                    RawSendCommand("U" & fix_address(board_address) & "#BD", 0)
                    Sleep(500)


                    read_multiple_lines(10)
                    If extended_address_enabled = -1 Then extended_offset = 5 Else extended_offset = 4
                    BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))

                    axis_count = 1

                    If (axis_count > 0 And (Val(BoardRevision.Text) > 4 Or BoardRevision.Text >= "4A") And board_type < 60) Then
                        If board_type = 18 Then
                            board_type = 62
                        ElseIf board_type = 0 Then
                            board_type = 67
                        ElseIf board_type = 12 Then
                            board_type = 63
                        ElseIf board_type = 21 Then
                            board_type = 64
                        ElseIf board_type = 43 Then
                            board_type = 82
                        ElseIf board_type = 53 Then
                            board_type = 67
                        ElseIf board_type = 54 Then
                            board_type = 69
                        End If

                        found_board = 1
                        axis_count = 1
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If
                    Else
                        found_board = 1
                        axis_count = 1
                        If board_type = 63 Or board_type = 65 Or board_type = 68 Or board_type = 70 Or board_type = 73 Or board_type = 75 Or board_type = 78 Or board_type = 80 Then
                            axis_count = 2
                        End If

                        If board_type = 64 Or board_type = 66 Or board_type = 69 Or board_type = 71 Or board_type = 74 Or board_type = 76 Or board_type = 79 Or board_type = 81 Then
                            axis_count = 3
                        End If
                    End If

                    found_board = 5
                    axis_count = 1
                    command_prefix_string = "U" & fix_address(board_address)
                    check_response_prefix_string = "u" & fix_address(board_address)
                    done = 1

                    If UserBoardAddress.Text = "" Then
                        UserBoardAddress.Text = Str(board_address)
                    End If

                End If
                If UserBoardAddress.Text <> "" Then
                    done = 1

                ElseIf extended_address_enabled = -1 Then

                    If done = 0 And board_address < 255 Then
                        board_address = board_address + 1
                    Else
                        done = 1
                    End If

                ElseIf done = 0 And board_address < 15 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If
            Loop While done = 0
        End If


        done = 0
        If found_board = 0 Then
            board_address = 0

            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If

            Do
                ' The Y and Z blocks skip the #BD read and the type remapping, so board_type stays
                ' exactly as v1 reports it. A code under 60 then leads to the error message at the
                ' end, and the revision and serial boxes are not refreshed.
                If SendCommand("Y" & fix_address(board_address), 0) = -1 Then
                    multiaxis_controller = 0

                    SendCommand("Y" & fix_address(board_address) & "N+0HL", -1)

                    If SendCommand("Y" & fix_address(board_address) & "v0", 0) = -1 Then
                        version_number1 = response_string
                    End If

                    If SendCommand("Y" & fix_address(board_address) & "v4", 0) = -1 Then
                        version_number2 = response_string
                    End If


                    If SendCommand("Y" & fix_address(board_address) & "v9", 0) = -1 Then
                        version_number3 = response_string
                    End If

                    If SendCommand("Y" & fix_address(board_address) & "v1B", 0) = -1 Then
                        raw_option6 = numeric_value
                        option6 = numeric_value And 8
                    End If

                    If SendCommand("Y" & fix_address(board_address) & "v11", 0) = -1 Then
                        raw_option5 = numeric_value
                    End If

                    If SendCommand("Y" & fix_address(board_address) & "v1", 0) = -1 Then
                        board_type = Val(response_string)
                    End If

                    ' found_board 2 marks a board found under the Y prefix.
                    found_board = 2
                    axis_count = 1
                    command_prefix_string = "Y" & fix_address(board_address)
                    check_response_prefix_string = "y" & fix_address(board_address)
                    done = 1

                    If UserBoardAddress.Text = "" Then
                        UserBoardAddress.Text = Str(board_address)
                    End If

                End If

                If UserBoardAddress.Text <> "" Then
                    done = 1

                ElseIf extended_address_enabled = -1 Then
                    If done = 0 And board_address < 255 Then
                        board_address = board_address + 1
                    Else
                        done = 1
                    End If

                ElseIf done = 0 And board_address < 15 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If
            Loop While done = 0
        End If

        done = 0

        If found_board = 0 Then
            board_address = 0

            If UserBoardAddress.Text <> "" Then
                board_address = Val(UserBoardAddress.Text)
            End If


            Do
                ' Last prefix tried; a board that answers only to Z is found here, with
                ' found_board 3.
                If SendCommand("Z" & fix_address(board_address), 0) = -1 Then

                    multiaxis_controller = 0

                    SendCommand("Z" & fix_address(board_address) & "N+0HL", -1)

                    If SendCommand("Z" & fix_address(board_address) & "v0", 0) = -1 Then
                        version_number1 = response_string
                    End If

                    If SendCommand("Z" & fix_address(board_address) & "v4", 0) = -1 Then
                        version_number2 = response_string
                    End If

                    If SendCommand("Z" & fix_address(board_address) & "v9", 0) = -1 Then
                        version_number3 = response_string
                    End If

                    If SendCommand("Z" & fix_address(board_address) & "v1B", 0) = -1 Then
                        raw_option6 = numeric_value
                        option6 = numeric_value And 8
                    End If

                    If SendCommand("Z" & fix_address(board_address) & "v11", 0) = -1 Then
                        raw_option5 = numeric_value
                    End If

                    If SendCommand("Z" & fix_address(board_address) & "v1", 0) = -1 Then
                        board_type = Val(response_string)
                    End If

                    found_board = 3
                    axis_count = 1
                    command_prefix_string = "Z" & fix_address(board_address)
                    check_response_prefix_string = "z" & fix_address(board_address)
                    done = 1

                    If UserBoardAddress.Text = "" Then
                        UserBoardAddress.Text = Str(board_address)
                    End If

                End If

                If UserBoardAddress.Text <> "" Then
                    done = 1

                ElseIf extended_address_enabled = -1 Then
                    If done = 0 And board_address < 255 Then
                        board_address = board_address + 1
                    Else
                        done = 1
                    End If

                ElseIf done = 0 And board_address < 15 Then
                    board_address = board_address + 1
                Else
                    done = 1
                End If
            Loop While done = 0
        End If

        ' The flag is lowered before any message box is shown, so it is clear while the result is
        ' on screen.
        board_scan_inprogress = 0

        If found_board > 0 Then
            scan_for_board = -1

            ProgramStatus.Text = "Board Found, Scan Complete"

            ' Names are looked up at board_type - 60: 63 selects entry 3, "SSXYMicroLC", and 82
            ' selects entry 22, "SSNEMA17". Codes 88 to 120 land on empty entries and show an
            ' empty name.
            If board_type >= 60 Then
                BoardTypeString = board_type_string(board_type - 60)

                fix_version_number()
                FirmwareVersion.Text = version_number

                ' The board-information controls are enabled only on this path. LoadFromDisk and
                ' SaveToDisk are not touched by the scan, so they stay as initialize_dialog left
                ' them.
                BoardRevision.Enabled = True
                serial_number.Enabled = True
                BoardAddress.Enabled = True
                Baudrate.Enabled = True
                RXDValue.Enabled = True
                TXDValue.Enabled = True
                RTOS.Enabled = True
                ExtendedAddress.Enabled = True
                Radix.Enabled = True
                LED.Enabled = True
                BoardType.Enabled = True

            Else
                ' A type under 60 is reported as unsupported, and the configuration controls stay
                ' disabled.
                MessageBox.Show("Error: Please use the older SELRODOR Configuration program for the -3x controllers")
                BoardTypeString = "?????????"

            End If
        Else

            scan_for_board = 0

            ProgramStatus.Text = "Scan Complete, No Board Found"
            BoardTypeString = "?????????"
        End If


        ' The type box shows the resolved name, or the question-mark string when the board was not
        ' found or not supported.
        BoardType.Text = BoardTypeString
        My.Application.DoEvents()
    End Function

    ''' <summary>
    ''' Resets all board state and form fields, reopens the serial port with the current port and
    ''' baud selections, and then runs scan_for_board.
    ''' </summary>
    Private Sub initialize_dialog()
        ' Timer1 is stopped first so no tick fires while the port is closed, reopened and scanned.
        Timer1.Enabled = False

        ' The port is closed before PortName is assigned below, because SerialPort does not allow
        ' the port name to change while it is open.
        SerialPortBoard.Close()
        My.Application.DoEvents()
        raw_response_string = ""
        command_prefix_string = ""
        ' The resets here (firmware version, found_board, options, axis count) mean that a failed
        ' open or scan leaves no values from an earlier board.
        version_number = 0
        error_count = 0
        found_board = 0
        pass_grade = -1
        option6 = 0
        raw_option6 = 0
        network_active = -1
        serial_number.Text = ""
        axis_count = 0
        software_initialized = -1
        board_scan_inprogress = 0
        wait_port_delay = 120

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

        ' Initialize to empty on File Form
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
        ' Disk buttons and board controls start disabled. Only a successful, supported scan
        ' re-enables the board controls.
        LoadFromDisk.Enabled = False
        SaveToDisk.Enabled = False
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

        ' NewLine set to a carriage return makes the SerialPort line-based reads and writes use CR
        ' as the terminator. The baud rate is parsed from the selected item with Val.
        SerialPortBoard.PortName = COMPort.SelectedItem
        SerialPortBoard.NewLine = Chr(13)
        SerialPortBoard.BaudRate = Val(UserBaudRate.SelectedItem)

        If Not (SerialPortBoard.IsOpen) Then

            Try
                SerialPortBoard.Open()

            Catch ex As Exception
                ' Exit Sub here returns before any byte is sent.
                MessageBox.Show("Could NOT Open COM Port for board communications")
                ' found_board stays 0, so the caller reports that no board was found.
                Exit Sub

            End Try

        End If

        ' Leftover bytes in either direction are dropped, so the first reply read during the scan
        ' belongs to the first probe.
        SerialPortBoard.DiscardInBuffer()
        SerialPortBoard.DiscardOutBuffer()

        ' The string sent depends on the addressing mode; the 300 ms pause separates it from the
        ' first probe of the scan.
        If extended_address_enabled = -1 Then
            RawSendCommand("GGG*", -1)
        Else
            RawSendCommand("GG*", -1)
        End If

        Sleep(300)

        ' The return value is not used here; found_board and the other fields set by the scan
        ' carry the result.
        scan_for_board()


    End Sub

    ''' <summary>
    ''' Stopping the timer before closing the port keeps ticks from running against a closed port
    ''' while the form closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False

        SerialPortBoard.Close()
    End Sub

    Private Sub Form1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Timer1.Enabled = False

        SerialPortBoard.Close()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where it is called or attached
    ''' explicitly.
    ''' </summary>
    Private Sub Form1_Unload(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer1.Enabled = False
        SerialPortBoard.Close()
    End Sub


    ''' <summary>
    ''' Fills the type-name table used by scan_for_board at index board_type - 60. Entries 28 to 60
    ''' are empty strings, so those codes display an empty name.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        board_type_string(0) = "SSDUAL UART"
        board_type_string(1) = "EDHARD BLDC"
        board_type_string(2) = "SSMicroLC"
        board_type_string(3) = "SSXYMicroLC"
        board_type_string(4) = "SSXYZMicroLC"
        board_type_string(5) = "SSXYMicroLCi"
        board_type_string(6) = "SSXYZMicroLCi"
        board_type_string(7) = "SSMicroMC"
        board_type_string(8) = "SSXYMicroMC"
        board_type_string(9) = "SSXYZMicroMC"
        board_type_string(10) = "SSXYMicroMCi"
        board_type_string(11) = "SSXYZMicroMCi"

        board_type_string(12) = "SSMicroHC"
        board_type_string(13) = "SSXYMicroHC"
        board_type_string(14) = "SSXYZMicroHC"
        board_type_string(15) = "SSXYMicroHCi"
        board_type_string(16) = "SSXYZMicroHCi"
        board_type_string(17) = "SSGecko"
        board_type_string(18) = "SSXYGecko"
        board_type_string(19) = "SSXYZGecko"
        board_type_string(20) = "SSXYGeckoi"
        board_type_string(21) = "SSXYZGeckoi"

        board_type_string(22) = "SSNEMA17"
        board_type_string(23) = "SSNEMA23"
        board_type_string(24) = "SSNEMA34"
        board_type_string(25) = "SSQE"
        board_type_string(26) = "SSBLDC"
        board_type_string(27) = "CB_LASER"

        board_type_string(28) = ""

        board_type_string(29) = ""
        board_type_string(30) = ""
        board_type_string(31) = ""
        board_type_string(32) = ""
        board_type_string(33) = ""
        board_type_string(34) = ""
        board_type_string(35) = ""
        board_type_string(36) = ""
        board_type_string(37) = ""
        board_type_string(38) = ""

        board_type_string(39) = ""
        board_type_string(40) = ""
        board_type_string(41) = ""
        board_type_string(42) = ""
        board_type_string(43) = ""
        board_type_string(44) = ""
        board_type_string(45) = ""
        board_type_string(46) = ""
        board_type_string(47) = ""
        board_type_string(48) = ""

        board_type_string(49) = ""

        board_type_string(50) = ""

        board_type_string(51) = ""

        board_type_string(52) = ""

        board_type_string(53) = ""

        board_type_string(54) = ""

        board_type_string(55) = ""

        board_type_string(56) = ""
        board_type_string(57) = ""
        board_type_string(58) = ""
        board_type_string(59) = ""

        board_type_string(60) = ""
        ' The read flag starts cleared and found_board starts at 0, so nothing treats a board as
        ' present before the first scan.
        selrodor_parameters_read = 0

        found_board = 0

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
        network_active = -1
        ' Extended addressing starts off, both on the check box and in extended_address_enabled,
        ' so the first scan probes addresses 0 to 15 and sends GG* rather than GGG*.
        ExtendedAddressEnable.Checked = False
        extended_address_enabled = 0
        LoadFromDisk.Enabled = False
        SaveToDisk.Enabled = False
    End Sub


End Class
