Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads board and axis settings from the connected board and fills the form. Returns
    ''' selrodor_parameters_read: True once a supported board type has been read, 0 otherwise.
    ''' </summary>
    Private Function read_configuration()

        'reset parameters read to false
        ProgramStatus.Text = "Reading SELRODOR Configuration"
        ' Lets the status text repaint before the blocking serial exchange starts.
        My.Application.DoEvents()

        ' initialize_dialog runs before any command is sent, so any field that the matching branch
        ' leaves alone keeps the state it has after this call.
        Call initialize_dialog()

        ' This value is what the caller gets back. It stays 0 when found_board is 0 or below, or
        ' when no branch matches. For example, found_board 2 or 3 with more than one axis matches
        ' no branch.
        selrodor_parameters_read = 0

        ' This second status message and DoEvents let the new text show after the dialog reset.
        ' The Sleep calls that follow block this thread for half a second per command.
        ProgramStatus.Text = "Collecting Information from Board"
        My.Application.DoEvents()
        'reset the old found parameters
        cd_found = -1
        ' These markers, with cd_found above, are reset to -1 on every read. The branches only
        ' ever lower them to 0, and only when a reply holds nothing after its prefix. So a -1
        ' afterwards means either the reply had content or it was never asked for.
        ad_found = -1
        ad_foundx = -1
        ad_foundy = -1
        ad_foundz = -1

        ' With no board found, nothing is sent and the fields keep the values left by
        ' initialize_dialog.
        If found_board > 0 Then
            ' Both fields are enabled on every read that finds a board, before a branch is chosen.
            ' Only the multi-axis type 1 path turns them off again, so every other path leaves
            ' them editable.
            RXDValue.Enabled = True
            TXDValue.Enabled = True
            ' Types 1 to 3 with a single axis share one path that reads #CD and #AD but not #BD.
            ' It uses the command prefix already in place.
            If (found_board = 1 Or found_board = 2 Or found_board = 3) And axis_count = 1 Then
                If extended_address_enabled = True Then
                    ' Values start after the reply prefix, which is 3 characters such as "x0#", or
                    ' 4 such as "x00#" with extended addressing. So a line "x0#123" gives "123" at
                    ' offset 4, and "x00#123" gives "123" at offset 5.
                    extended_offset = 5
                Else
                    extended_offset = 4
                End If
                RawSendCommand("#CD", 0)
                ' The half-second wait gives the board time to answer before the lines are read.
                Call Sleep(500)
                ' Each reply is parsed from raw_ieeprom right after this call, so every field of
                ' one reply must be read before the next command is sent. The indexes used must
                ' stay within the 12 lines asked for.
                Call read_multiple_lines(12)

                ' A first line that is only the prefix carries no value, so there are no settings
                ' to show and every field gets "N/A". Here any of the x, y or z prefixes is
                ' accepted.
                If raw_ieeprom(1) = "x0#" Or raw_ieeprom(1) = "x00#" Or raw_ieeprom(1) = "y0#" Or raw_ieeprom(1) = "y00#" Or raw_ieeprom(1) = "z0#" Or raw_ieeprom(1) = "z00#" Then
                    'board doesn't need to be programmed
                    BoardProgrammed.Text = "N/A"
                    BoardAddress.Text = "N/A"
                    ' In the empty case the combo boxes get index 0 rather than "N/A", so they
                    ' show their first item as if it had been read from the board.
                    Baudrate.SelectedIndex = 0
                    RXDValue.Text = "N/A"
                    TXDValue.Text = "N/A"
                    RTOS.SelectedIndex = 0
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    Radix.SelectedIndex = 0
                    LED.SelectedIndex = 0
                    ' cd_found becomes 0 only in this empty-reply branch. In the filled branch it
                    ' keeps the -1 set at the start of the method.
                    cd_found = 0

                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        BoardProgrammed.Text = "Not Programmed"
                    Else
                        BoardProgrammed.Text = "Programmed"
                    End If
                    BoardAddress.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    ' Val reads only leading digits and returns 0 for empty or non-numeric text,
                    ' so a bad field selects the first item. A number past the last item makes
                    ' SelectedIndex throw.
                    Baudrate.SelectedIndex = Val(Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5))))
                    RXDValue.Text = Chr(CInt(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8)))))
                    TXDValue.Text = Chr(CInt(Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))))
                    ' SelectedIndex receives the Double from Val, narrowed to Integer with
                    ' rounding to even, so "2.5" selects index 2. A field of "-1" clears the
                    ' selection instead of throwing.
                    RTOS.SelectedIndex = Val(Mid(raw_ieeprom(9), extended_offset, Len(raw_ieeprom(9))))
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    ' Only the exact value 10 selects index 0. Anything else selects index 1,
                    ' including 0 from an empty field.
                    If Val(Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))) = 10 Then
                        Radix.SelectedIndex = 0
                    Else
                        Radix.SelectedIndex = 1
                    End If
                    LED.SelectedIndex = Val(Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6))))
                End If

                RawSendCommand("#AD", 0)
                Call Sleep(500)
                Call read_multiple_lines(24)
                If raw_ieeprom(1) = "x0#" Or raw_ieeprom(1) = "x00#" Or raw_ieeprom(1) = "y0#" Or raw_ieeprom(1) = "y00#" Or raw_ieeprom(1) = "z0#" Or raw_ieeprom(1) = "z00#" Then
                    'board doesn't need to be programmed
                    AxisProgrammed.Text = "N/A"
                    ' This overrides the LED choice taken from the #CD reply.
                    LED.SelectedIndex = 0
                    ' In this path only ad_foundx is marked for an empty axis reply. ad_foundy and
                    ' ad_foundz stay at -1.
                    ad_foundx = 0
                    XBeginVelocity.Text = "N/A"
                    XEndVelocity.Text = "N/A"
                    XSlope.Text = "N/A"
                    XSoftLowLimit.Text = "N/A"
                    XSoftHighLimit.Text = "N/A"
                    ' The three X combo boxes fall back to index 0, while the X text fields show
                    ' "N/A".
                    XSoftLimit.SelectedIndex = 0
                    XMotorCurrent.Text = "N/A"
                    XIdleCurrent.Text = "N/A"
                    XDecayControl.Text = "N/A"
                    XMotorDelay.Text = "N/A"
                    XPrescaler.Text = "N/A"
                    XSteppingMode.SelectedIndex = 0
                    XMotorMovement.SelectedIndex = 0
                Else
                    ' AxisProgrammed is shared by all axes, so after several axes it shows the
                    ' state of the last one read.
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        AxisProgrammed.Text = "Not Programmed"
                    Else
                        AxisProgrammed.Text = "Programmed"
                    End If

                    ' Velocity, slope and limit values are copied as raw text, so any spacing or
                    ' non-digit characters the board sends are kept. Only combo box fields go
                    ' through Val.
                    XBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    XEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    XSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                    XSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                    XSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                    XSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                    XMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                    XIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                    XDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                    XMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                    XPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                    XSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                    XMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                End If

                ' This is set even when the replies held no settings.
                selrodor_parameters_read = True

            End If

            ' A type 1 board with more than one axis is queried one axis at a time by switching
            ' the command prefix.
            If found_board = 1 And axis_count > 1 Then
                ' Each board branch sets extended_offset itself, so the offset used never depends
                ' on which branch ran during an earlier read.
                If extended_address_enabled = True Then
                    extended_offset = 5
                Else
                    extended_offset = 4
                End If

                ' The uppercase letter addresses the axis in commands. Replies are expected to
                ' begin with the lowercase one.
                command_prefix_string = "X" + fix_address(board_address)
                ' Every command in this block goes out under the X prefix until Y is chosen,
                ' including #BD and #CD. So the board-level settings are read through the X
                ' address.
                check_response_prefix_string = "x" + fix_address(board_address)
                ' #BD is sent only by the multi-axis type 1, type 4 and type 5 paths. The
                ' single-axis path does not touch BoardRevision or serial_number.
                RawSendCommand("#BD", 0)
                Call Sleep(500)
                'get the board revision
                Call read_multiple_lines(10)
                BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))


                RawSendCommand("#CD", 0)
                Call Sleep(500)
                ' The #CD reply uses the same 12-line layout and field positions as in the
                ' single-axis path.
                Call read_multiple_lines(12)

                ' Only the x prefix counts here, since the commands went out with the X prefix.
                If raw_ieeprom(1) = "x0#" Or raw_ieeprom(1) = "x00#" Then
                    'board doesn't need to be programmed
                    BoardProgrammed.Text = "N/A"
                    BoardAddress.Text = "N/A"
                    Baudrate.SelectedIndex = 0
                    RXDValue.Text = "N/A"
                    TXDValue.Text = "N/A"
                    RTOS.SelectedIndex = 0
                    ' In this empty branch RXD and TXD get "N/A" text and stay enabled until the
                    ' end of this block disables them.
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    Radix.SelectedIndex = 0
                    LED.SelectedIndex = 0
                    cd_found = 0

                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        BoardProgrammed.Text = "Not Programmed"
                    Else
                        BoardProgrammed.Text = "Programmed"
                    End If
                    BoardAddress.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    Baudrate.SelectedIndex = Val(Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5))))
                    ' In this path the RXD and TXD fields are disabled and get no values from the
                    ' reply.
                    RXDValue.Enabled = False
                    TXDValue.Enabled = False
                    RTOS.SelectedIndex = Val(Mid(raw_ieeprom(9), extended_offset, Len(raw_ieeprom(9))))
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    If Val(Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))) = 10 Then
                        Radix.SelectedIndex = 0
                    Else
                        Radix.SelectedIndex = 1
                    End If
                    LED.SelectedIndex = Val(Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6))))
                End If


                RawSendCommand("#AD", 0)
                Call Sleep(500)
                Call read_multiple_lines(24)
                ' The axis reply is checked against the x prefixes only, to match the X command
                ' prefix still in place.
                If raw_ieeprom(1) = "x0#" Or raw_ieeprom(1) = "x00#" Then
                    'board doesn't need to be programmed
                    AxisProgrammed.Text = "N/A"
                    ' An empty X axis reply overrides the LED index taken from the #CD reply.
                    LED.SelectedIndex = 0
                    ad_foundx = 0
                    XBeginVelocity.Text = "N/A"
                    XEndVelocity.Text = "N/A"
                    XSlope.Text = "N/A"
                    XSoftLowLimit.Text = "N/A"
                    XSoftHighLimit.Text = "N/A"
                    XSoftLimit.SelectedIndex = 0
                    XMotorCurrent.Text = "N/A"
                    XIdleCurrent.Text = "N/A"
                    XDecayControl.Text = "N/A"
                    XMotorDelay.Text = "N/A"
                    XPrescaler.Text = "N/A"
                    XSteppingMode.SelectedIndex = 0
                    XMotorMovement.SelectedIndex = 0
                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        AxisProgrammed.Text = "Not Programmed"
                    Else
                        AxisProgrammed.Text = "Programmed"
                    End If

                    XBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    XEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    XSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                    XSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                    XSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                    XSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                    XMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                    XIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                    XDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                    XMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                    XPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                    XSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                    XMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                End If

                ' This is always true here, because the enclosing block requires axis_count above
                ' 1.
                If axis_count >= 2 Then
                    ' For Y, only #AD is sent, because the board-level #BD and #CD values were
                    ' already taken under the X prefix. Both prefixes are switched first, so the
                    ' command goes to the Y address and check_response_prefix_string matches the
                    ' "y" reply.
                    command_prefix_string = "Y" + fix_address(board_address)
                    check_response_prefix_string = "y" + fix_address(board_address)
                    RawSendCommand("#AD", 0)
                    Call Sleep(500)
                    Call read_multiple_lines(24)

                    ' Each axis reply is matched against its own lowercase prefix.
                    If raw_ieeprom(1) = "y0#" Or raw_ieeprom(1) = "y00#" Then
                        'board doesn't need to be programmed
                        AxisProgrammed.Text = "N/A"
                        ' An empty Y reply also resets LED to 0. So an empty reply from any one
                        ' axis clears the LED choice, even when the X reply was full.
                        LED.SelectedIndex = 0
                        ad_foundy = 0
                        YBeginVelocity.Text = "N/A"
                        YEndVelocity.Text = "N/A"
                        YSlope.Text = "N/A"
                        YSoftLowLimit.Text = "N/A"
                        YSoftHighLimit.Text = "N/A"
                        YSoftLimit.SelectedIndex = 0
                        YMotorCurrent.Text = "N/A"
                        YIdleCurrent.Text = "N/A"
                        YDecayControl.Text = "N/A"
                        YMotorDelay.Text = "N/A"
                        YPrescaler.Text = "N/A"
                        YSteppingMode.SelectedIndex = 0
                        YMotorMovement.SelectedIndex = 0

                    Else
                        ' AxisProgrammed is overwritten here, so after this point it reflects Y
                        ' and no longer X.
                        If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                            AxisProgrammed.Text = "Not Programmed"
                        Else
                            AxisProgrammed.Text = "Programmed"
                        End If

                        ' Y uses the same line layout as X, so a change to one axis's field
                        ' positions must be copied to the others.
                        YBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                        YEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                        YSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                        YSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                        YSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                        YSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                        YMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                        YIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                        YDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                        YMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                        YPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                        YSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                        YMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                    End If
                End If

                ' With axis_count 2 this block is skipped, and this method writes no Z field. With
                ' a count of 3 or more, Z is queried, and any count above 3 still stops at Z.
                If axis_count >= 3 Then
                    command_prefix_string = "Z" + fix_address(board_address)
                    check_response_prefix_string = "z" + fix_address(board_address)
                    RawSendCommand("#AD", 0)
                    Call Sleep(500)
                    Call read_multiple_lines(24)

                    ' The Z reply counts as empty only with the z prefix. That case sets
                    ' ad_foundz, which is otherwise left at -1.
                    If raw_ieeprom(1) = "z0#" Or raw_ieeprom(1) = "z00#" Then
                        'board doesn't need to be programmed
                        AxisProgrammed.Text = "N/A"
                        LED.SelectedIndex = 0
                        ad_foundz = 0
                        ZBeginVelocity.Text = "N/A"
                        ZEndVelocity.Text = "N/A"
                        ZSlope.Text = "N/A"
                        ZSoftLowLimit.Text = "N/A"
                        ZSoftHighLimit.Text = "N/A"
                        ZSoftLimit.SelectedIndex = 0
                        ZMotorCurrent.Text = "N/A"
                        ZIdleCurrent.Text = "N/A"
                        ZDecayControl.Text = "N/A"
                        ZMotorDelay.Text = "N/A"
                        ZPrescaler.Text = "N/A"
                        ZSteppingMode.SelectedIndex = 0
                        ZMotorMovement.SelectedIndex = 0
                    Else
                        ' AxisProgrammed is overwritten again, so with three axes it ends up
                        ' showing the state of Z.
                        If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                            AxisProgrammed.Text = "Not Programmed"
                        Else
                            AxisProgrammed.Text = "Programmed"
                        End If

                        ' The Z fields follow the same line positions as X and Y.
                        ZBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                        ZEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                        ZSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                        ZSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                        ZSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                        ZSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                        ZMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                        ZIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                        ZDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                        ZMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                        ZPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                        ZSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                        ZMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                    End If
                End If
                ' After this block the command and response prefixes stay set to the last axis
                ' queried, Y or Z.
                selrodor_parameters_read = True
                ' RXD and TXD stay disabled after a multi-axis board is read. The Enabled lines
                ' near the top of this method turn them back on at the next read.
                RXDValue.Enabled = False
                ' These are disabled even when the #CD reply was empty, where its branch filled
                ' them with "N/A" and left them enabled.
                TXDValue.Enabled = False
            End If

            'process the ARMADSP
            If found_board = 4 Then
                ' Type 4 ignores axis_count entirely, so the same three commands go out whatever
                ' count was reported.
                If extended_address_enabled = True Then
                    extended_offset = 5
                Else
                    extended_offset = 4
                End If
                ' Type 4 sends #BD, #CD and #AD once each and fills only the X axis fields.
                RawSendCommand("#BD", 0)
                Call Sleep(500)
                'get the board revision
                Call read_multiple_lines(10)
                BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))


                RawSendCommand("#CD", 0)
                Call Sleep(500)
                ' The #CD reply is parsed with the same positions as for types 1 to 3. Only the
                ' empty-reply prefix differs.
                Call read_multiple_lines(12)
                ' Type 4 boards answer with the d prefix, and type 5 boards with the u prefix.
                If raw_ieeprom(1) = "d0#" Or raw_ieeprom(1) = "d00#" Then
                    'board doesn't need to be programmed
                    BoardProgrammed.Text = "N/A"
                    ' In this empty branch RXD and TXD stay enabled, because nothing in the type 4
                    ' path disables them.
                    BoardAddress.Text = "N/A"
                    Baudrate.SelectedIndex = 0
                    RXDValue.Text = "N/A"
                    TXDValue.Text = "N/A"
                    RTOS.SelectedIndex = 0
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    Radix.SelectedIndex = 0
                    LED.SelectedIndex = 0
                    cd_found = 0

                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        BoardProgrammed.Text = "Not Programmed"
                    Else
                        BoardProgrammed.Text = "Programmed"
                    End If
                    BoardAddress.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    Baudrate.SelectedIndex = Val(Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5))))
                    RXDValue.Text = Chr(CInt(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8)))))
                    TXDValue.Text = Chr(CInt(Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))))
                    RTOS.SelectedIndex = Val(Mid(raw_ieeprom(9), extended_offset, Len(raw_ieeprom(9))))
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    If Val(Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))) = 10 Then
                        Radix.SelectedIndex = 0
                    Else
                        Radix.SelectedIndex = 1
                    End If
                    LED.SelectedIndex = Val(Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6))))
                End If

                ' Only the X axis fields are filled for this type. The Y and Z fields are not
                ' touched by this path.
                RawSendCommand("#AD", 0)
                Call Sleep(500)
                Call read_multiple_lines(24)
                If raw_ieeprom(1) = "d0#" Or raw_ieeprom(1) = "d00#" Then
                    'board doesn't need to be programmed
                    AxisProgrammed.Text = "N/A"
                    ' As in the other paths, an empty axis reply overrides the LED index taken
                    ' from #CD.
                    LED.SelectedIndex = 0
                    ' Types 4 and 5 record an empty axis reply in ad_found rather than ad_foundx.
                    ad_found = 0
                    XBeginVelocity.Text = "N/A"
                    XEndVelocity.Text = "N/A"
                    XSlope.Text = "N/A"
                    XSoftLowLimit.Text = "N/A"
                    XSoftHighLimit.Text = "N/A"
                    XSoftLimit.SelectedIndex = 0
                    XMotorCurrent.Text = "N/A"
                    XIdleCurrent.Text = "N/A"
                    XDecayControl.Text = "N/A"
                    XMotorDelay.Text = "N/A"
                    XPrescaler.Text = "N/A"
                    XSteppingMode.SelectedIndex = 0
                    XMotorMovement.SelectedIndex = 0
                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        AxisProgrammed.Text = "Not Programmed"
                    Else
                        AxisProgrammed.Text = "Programmed"
                    End If

                    XBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    XEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    XSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                    XSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                    XSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                    XSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                    XMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                    XIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                    XDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                    XMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                    XPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                    XSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                    XMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                End If

                ' This is set whichever branches ran, so a board whose #CD and #AD replies were
                ' both empty still reports success.
                selrodor_parameters_read = True

            End If

            'ELOBTN
            If found_board = 5 Then
                ' Type 5 follows the same order as type 4: #BD, then #CD, then #AD. It also
                ' ignores axis_count and never changes the prefixes.
                If extended_address_enabled = True Then
                    extended_offset = 5
                Else
                    extended_offset = 4
                End If
                RawSendCommand("#BD", 0)
                Call Sleep(500)
                'get the board revision
                Call read_multiple_lines(10)
                BoardRevision.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                serial_number.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))


                RawSendCommand("#CD", 0)
                Call Sleep(500)
                Call read_multiple_lines(12)

                ' For type 5, only the u prefixes count as an empty #CD reply.
                If raw_ieeprom(1) = "u0#" Or raw_ieeprom(1) = "u00#" Then
                    'board doesn't need to be programmed
                    BoardProgrammed.Text = "N/A"
                    BoardAddress.Text = "N/A"
                    Baudrate.SelectedIndex = 0
                    RXDValue.Text = "N/A"
                    TXDValue.Text = "N/A"
                    RTOS.SelectedIndex = 0
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    Radix.SelectedIndex = 0
                    LED.SelectedIndex = 0
                    cd_found = 0

                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        BoardProgrammed.Text = "Not Programmed"
                    Else
                        BoardProgrammed.Text = "Programmed"
                    End If
                    BoardAddress.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    Baudrate.SelectedIndex = Val(Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5))))
                    RXDValue.Text = Chr(CInt(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8)))))
                    TXDValue.Text = Chr(CInt(Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))))
                    RTOS.SelectedIndex = Val(Mid(raw_ieeprom(9), extended_offset, Len(raw_ieeprom(9))))
                    ExtendedAddress.SelectedIndex = Val(Mid(raw_ieeprom(11), extended_offset, Len(raw_ieeprom(11))))
                    If Val(Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))) = 10 Then
                        Radix.SelectedIndex = 0
                    Else
                        Radix.SelectedIndex = 1
                    End If
                    LED.SelectedIndex = Val(Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6))))
                End If

                RawSendCommand("#AD", 0)
                Call Sleep(500)
                Call read_multiple_lines(24)

                ' The empty axis test again uses only the u prefixes.
                If raw_ieeprom(1) = "u0#" Or raw_ieeprom(1) = "u00#" Then
                    'board doesn't need to be programmed
                    AxisProgrammed.Text = "N/A"
                    ' The flag is set here and again after the If, so both branches end with it
                    ' True.
                    selrodor_parameters_read = True
                    LED.SelectedIndex = 0
                    ' ad_found marks the empty axis reply, as in type 4.
                    ad_found = 0
                    XBeginVelocity.Text = "N/A"
                    XEndVelocity.Text = "N/A"
                    XSlope.Text = "N/A"
                    XSoftLowLimit.Text = "N/A"
                    XSoftHighLimit.Text = "N/A"
                    XSoftLimit.SelectedIndex = 0
                    XMotorCurrent.Text = "N/A"
                    XIdleCurrent.Text = "N/A"
                    XDecayControl.Text = "N/A"
                    XMotorDelay.Text = "N/A"
                    XPrescaler.Text = "N/A"
                    XSteppingMode.SelectedIndex = 0
                    XMotorMovement.SelectedIndex = 0
                Else
                    If Val(Mid(raw_ieeprom(2), extended_offset, Len(raw_ieeprom(2)))) = 65535 Then
                        AxisProgrammed.Text = "Not Programmed"
                    Else
                        AxisProgrammed.Text = "Programmed"
                    End If


                    ' Type 5 fills only the X axis fields, from the same line positions as the
                    ' other paths.
                    XBeginVelocity.Text = Mid(raw_ieeprom(3), extended_offset, Len(raw_ieeprom(3)))
                    XEndVelocity.Text = Mid(raw_ieeprom(4), extended_offset, Len(raw_ieeprom(4)))
                    XSlope.Text = Mid(raw_ieeprom(5), extended_offset, Len(raw_ieeprom(5)))
                    XSoftLowLimit.Text = Mid(raw_ieeprom(6), extended_offset, Len(raw_ieeprom(6)))
                    XSoftHighLimit.Text = Mid(raw_ieeprom(7), extended_offset, Len(raw_ieeprom(7)))
                    XSoftLimit.SelectedIndex = Val(Mid(raw_ieeprom(8), extended_offset, Len(raw_ieeprom(8))))
                    XMotorCurrent.Text = Mid(raw_ieeprom(16), extended_offset, Len(raw_ieeprom(16)))
                    XIdleCurrent.Text = Mid(raw_ieeprom(17), extended_offset, Len(raw_ieeprom(17)))
                    XDecayControl.Text = Mid(raw_ieeprom(18), extended_offset, Len(raw_ieeprom(18)))
                    XMotorDelay.Text = Mid(raw_ieeprom(19), extended_offset, Len(raw_ieeprom(19)))
                    XPrescaler.Text = Mid(raw_ieeprom(20), extended_offset, Len(raw_ieeprom(20)))
                    XSteppingMode.SelectedIndex = Val(Mid(raw_ieeprom(21), extended_offset, Len(raw_ieeprom(21))))
                    XMotorMovement.SelectedIndex = Val(Mid(raw_ieeprom(22), extended_offset, Len(raw_ieeprom(22))))
                End If
                ' Like type 4, this path reports success even when the replies held no settings.
                selrodor_parameters_read = True
            End If
        End If


        ' The function has no declared return type, so it returns selrodor_parameters_read as an
        ' Object. The value also stays 0 when found_board is above 5, or when a type 1 board
        ' reports an axis_count below 1. Types 4 and 5 set it regardless of axis_count.
        Return selrodor_parameters_read
    End Function

End Class
