' Handles the serial exchange with a controller board. Commands are written with a carriage return
' at the end, and replies are read up to the next carriage return and split into prefix, status
' character and data. Polling loops repeat queries until the board reports ">". Every wait goes
' through Sleep, which runs a Windows Forms timer while pumping DoEvents, so the UI keeps handling
' events during each wait. Methods pass results through shared form fields: GetResponse leaves
' status_string, response_string and numeric_value for the caller to read right after SendCommand,
' and found_error tallies mismatches.
Imports System
Imports System.ComponentModel
Imports System.Windows, System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form 1 - Variables"

#End Region

#Region "Form 1 - Initialize (To be done once)"

#End Region

#Region "Form 1 -  Central Procedures"
    ''' <summary>
    ''' Runs on the UI thread and ends the wait in Sleep. Disabling the timer makes it fire once per
    ''' Sleep call.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        sleep_done = 1
        Timer1.Enabled = 0
    End Sub
    ''' <summary>
    ''' Waits at least delay_time milliseconds, within the coarse resolution of the Windows Forms
    ''' timer, by pumping messages until Timer1_Tick sets sleep_done. Timer.Interval rejects values
    ''' below 1, and the UInt64 is narrowed to Int32, so delay_time must be from 1 to
    ''' Int32.MaxValue. Because DoEvents runs other handlers mid-wait, those handlers can call into
    ''' this code again.
    ''' </summary>
    Private Sub Sleep(ByVal delay_time As UInt64)

        ' Cleared first because the previous call left it at 1.
        sleep_done = 0
        Timer1.Interval = delay_time

        Timer1.Enabled = 1
        While (sleep_done = 0)
            My.Application.DoEvents()
        End While

        Timer1.Enabled = 0

    End Sub

    ''' <summary>
    ''' Polls until at least three bytes are buffered, with one Sleep(1) per empty poll. Returns -1
    ''' as soon as three bytes are present, possibly without sleeping, or 0 after Count empty polls.
    ''' For example, Count 5 allows five Sleep(1) waits.
    ''' </summary>
    Private Function wait_port(ByVal Count As Int32) As Int32
        wait_count = Count
        While (SerialPortBoard.BytesToRead < 3)
            Sleep(1)
            wait_count = wait_count - 1
            If wait_count = 0 Then
                Return 0
            End If

        End While
        Return -1

    End Function
    ''' <summary>
    ''' Reads one line ending in a carriage return and returns it without the terminator. Returns an
    ''' empty string if fewer than three bytes arrive within 50 polls (board_scan_inprogress = -1)
    ''' or 150 polls. Unlike GetResponse, it does not split the line or set status_string, and
    ''' ReadChar waits under the port's own read timeout.
    ''' </summary>
    Private Function collect_response() As String
        tempstring = ""
        If board_scan_inprogress = -1 Then
            wait_port_delay = 50
        Else
            wait_port_delay = 150
        End If
        If wait_port(wait_port_delay) = -1 Then
            tempchar = " "
            While (tempchar <> Chr(13))
                tempchar = ChrW(SerialPortBoard.ReadChar())
                If tempchar = Chr(13) Then   'Check for end of transmission character
                    Return tempstring
                End If
                tempstring = tempstring + tempchar
            End While

        End If

        Return tempstring

    End Function

    ''' <summary>
    ''' Reads a reply up to the carriage return into raw_response_string, then splits it and sets
    ''' numeric_value. Returns -1 for a parsed reply and 0 for either timeout. After a timeout, the
    ''' status, data and numeric fields keep their values from the previous reply, so callers should
    ''' check the return value before using them.
    ''' </summary>
    Private Function GetResponse() As Int32

        ' During a board scan the wait for the first bytes is 5 polls instead of 120.
        If board_scan_inprogress = -1 Then
            wait_port_delay = 5
        Else
            wait_port_delay = 120
        End If

        raw_response_string = ""

        If wait_port(wait_port_delay) = -1 Then

            ' The three buffered bytes need not include the carriage return, so reading goes on
            ' until one arrives. A reply whose carriage return does not come within 150 polls
            ' of about 1 ms counts as a timeout.
            wait_port_done = 0
            wait_count = 150
            While (wait_port_done = 0)
                If SerialPortBoard.BytesToRead > 0 Then
                    tempchar = ChrW(SerialPortBoard.ReadChar())
                    If tempchar = Chr(13) Then
                        wait_port_done = 1
                    Else
                        raw_response_string = raw_response_string & tempchar
                    End If
                Else
                    Sleep(1)
                    wait_count = wait_count - 1
                    If wait_count = 0 Then
                        Return 0
                    End If
                End If
            End While

            ' Reply layouts: networked with extended address is a 3-character prefix, the status
            ' in column 4 and the data from column 5. Networked without it is a 2-character
            ' prefix, the status in column 3 and the data from column 4. Not networked is a
            ' 1-character prefix, the status in column 2 and the data from column 3.
            If network_active = -1 Then
                If extended_address_enabled = -1 Then
                    response_prefix_string = Mid(raw_response_string, 1, 3)
                    status_string = Mid(raw_response_string, 4, 1)
                    ' Mid stops at the end of the string, so a length past it just takes all
                    ' remaining characters.
                    response_string = Mid(raw_response_string, 5, Len(raw_response_string) - 1)
                    ' For data longer than three characters, leading characters that sort after
                    ' "F" are stripped; digits, "-" and A to F stay. For example, "X500" becomes
                    ' "500". Data of three characters or fewer is kept as it is.
                    If Len(response_string) > 3 Then
                        ' The loop also ends if the string empties, since Mid then returns "" and
                        ' "" does not sort after "F".
                        While (Mid(response_string, 1, 1) > "F")
                            response_string = Mid(response_string, 2, Len(response_string))
                            My.Application.DoEvents()
                        End While
                    End If
                Else
                    response_prefix_string = Mid(raw_response_string, 1, 2)
                    status_string = Mid(raw_response_string, 3, 1)
                    response_string = Mid(raw_response_string, 4, Len(raw_response_string))
                    If Len(response_string) > 3 Then
                        While (Mid(response_string, 1, 1) > "F")
                            response_string = Mid(response_string, 2, Len(response_string))
                            My.Application.DoEvents()
                        End While
                    End If
                End If
                ' Val reads the leading numeric text and stops at the first other character, so
                ' "500" gives 500, "12X" gives 12, and text with no leading number gives 0.
                numeric_value = Val(response_string)
                Return -1
            Else
                ' When not networked, both settings of extended_address_enabled parse the same
                ' 1-character prefix layout.
                If extended_address_enabled = -1 Then
                    response_prefix_string = Mid(raw_response_string, 1, 1)
                    status_string = Mid(raw_response_string, 2, 1)
                    response_string = Mid(raw_response_string, 3, Len(raw_response_string))
                    If Len(response_string) > 3 Then
                        While (Mid(response_string, 1, 1) > "F")
                            response_string = Mid(response_string, 2, Len(response_string))
                            My.Application.DoEvents()
                        End While
                    End If
                Else
                    response_prefix_string = Mid(raw_response_string, 1, 1)
                    status_string = Mid(raw_response_string, 2, 1)
                    response_string = Mid(raw_response_string, 3, Len(raw_response_string))
                    If Len(response_string) > 3 Then
                        While (Mid(response_string, 1, 1) > "F")
                            response_string = Mid(response_string, 2, Len(response_string))
                            My.Application.DoEvents()
                        End While
                    End If
                End If
                numeric_value = Val(response_string)
                Return -1
            End If
        End If
        ' Reached when fewer than three bytes arrived within wait_port_delay polls.
        Return 0

    End Function

    ''' <summary>
    ''' Writes one command plus a carriage return without reading the reply. Both buffers are
    ''' discarded first so that leftover bytes from an earlier reply are not read as this command's
    ''' reply. A skip_prefix of -1, which is what True converts to, sends the command as given. Any
    ''' other value, including False, puts command_prefix_string in front; with prefix "1" and
    ''' command "qP", the port receives "1qP".
    ''' </summary>
    Private Sub RawSendCommand(ByVal command As String, ByVal skip_prefix As Int32)
        SerialPortBoard.DiscardInBuffer()
        SerialPortBoard.DiscardOutBuffer()
        altcommand = command
        If skip_prefix = -1 Then
            command_string = altcommand

        Else
            command_string = command_prefix_string + altcommand

        End If

        SerialPortBoard.Write(command_string + Chr(13))
        Sleep(1)

    End Sub
    ''' <summary>
    ''' Polls until the given axes report "&gt;". With "A" it queries X, Y and Z in turn, without
    ''' the prefix, addressed "00" under extended addressing and "0" otherwise. Each axis that
    ''' reports "&gt;" sets bit 1, 2 or 4 in done_count. Any other axis_type polls that single
    ''' letter until one "&gt;" reply. Neither loop has a time limit.
    ''' </summary>
    Private Sub wait_done_all(ByVal axis_type As String)
        done_wait = 0
        done_count = 0
        If axis_type = "A" Then
            While (done_wait = 0)
                If extended_address_enabled = -1 Then
                    SendCommand("X00", -1)
                Else
                    SendCommand("X0", -1)
                End If
                If status_string = ">" Then

                    If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                        If status_string = ">" Then

                            done_count = done_count Or &H1
                        End If
                    Else
                        found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                    End If
                End If
                Sleep(1)

                If extended_address_enabled = -1 Then
                    SendCommand("Y00", -1)
                Else
                    SendCommand("Y0", -1)
                End If
                If status_string = ">" Then

                    If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                        If status_string = ">" Then
                            done_count = done_count Or &H2
                        End If
                    Else
                        found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                    End If
                End If
                Sleep(1)
                If extended_address_enabled = -1 Then
                    SendCommand("Z00", -1)
                Else
                    SendCommand("Z0", -1)
                End If
                If status_string = ">" Then
                    If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                        If status_string = ">" Then
                            done_count = done_count Or &H4
                        End If
                    Else
                        found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                    End If
                End If
                ' Bits are never cleared in the loop. For example, X ready on pass one gives 1, Z
                ' on pass two gives 5, and Y on pass three gives 7, which ends the loop.
                If done_count = 7 Then
                    done_wait = 1
                End If
                Sleep(1)
            End While
        Else
            While (done_wait = 0)
                If extended_address_enabled = -1 Then
                    SendCommand(axis_type + "00", -1)
                Else
                    SendCommand(axis_type + "0", -1)
                End If
                If status_string = ">" Then
                    If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                        If status_string = ">" Then
                            done_wait = 1
                        End If
                    Else
                        found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                    End If
                End If
                Sleep(1)
            End While
        End If
    End Sub

    ''' <summary>
    ''' The result is GetResponse's -1 or 0, and the parsed fields are left in the shared strings.
    ''' Callers pass True or False, which convert to -1 and 0 for skip_prefix.
    ''' </summary>
    Private Function SendCommand(ByVal command As String, ByVal skip_prefix As Int32) As Int32
        RawSendCommand(command, skip_prefix)
        Return GetResponse()

    End Function

    ''' <summary>
    ''' Sends the command with the prefix and calls found_error when the reply's status differs from
    ''' status. A wrong status still returns -1. Only a timeout returns 0, and a timeout records no
    ''' error.
    ''' </summary>
    Private Function SendCommandwithStatusCheck(ByVal command As String, ByVal status As String, ByVal errormess As String) As Int32

        If SendCommand(command, False) Then
            If status_string <> status Then
                found_error(errormess)

            End If

            Return -1
        Else

            Return 0
        End If


    End Function

    ''' <summary>
    ''' Like SendCommandwithStatusCheck, but also compares numeric_value with numericval, so one
    ''' reply can record two errors.
    ''' </summary>
    Private Function SendCommandwithStatusNumericCheck(ByVal command As String, ByVal status As String, ByVal numericval As UInt64, ByVal errormess As String, ByVal errormessN As String) As Int32

        If SendCommand(command, False) Then
            If status_string <> status Then
                found_error(errormess)

            End If
            If numeric_value <> numericval Then
                found_error(errormessN)

            End If

            Return -1
        Else

            Return 0
        End If


    End Function

    ''' <summary>
    ''' Sends the bare prefix and ends only after two "&gt;" replies in a row: the first "&gt;"
    ''' triggers an immediate second query, which must also be "&gt;". A second reply of "b" or "w"
    ''' keeps polling, and any other status records an error and keeps polling. Timed-out queries
    ''' are retried with no overall limit.
    ''' </summary>
    Private Sub wait_done()

        done_wait = 0
        While (done_wait = 0)
            If SendCommand("", False) Then

                If status_string = ">" Then
                    If SendCommand("", False) Then
                        If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                            If status_string = ">" Then
                                done_wait = 1
                            End If
                        Else
                            found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                        End If
                    End If
                    Sleep(1)

                End If

            End If
            Sleep(1)
        End While

    End Sub
    ''' <summary>
    ''' Same double-check loop as wait_done, but sends command without the prefix, so command must
    ''' carry the full address.
    ''' </summary>
    Private Sub wait_done_old(ByVal command As String)

        done_wait = 0
        While (done_wait = 0)
            If SendCommand(command, True) Then

                If status_string = ">" Then
                    If SendCommand(command, True) Then
                        If status_string = ">" Or status_string = "b" Or status_string = "w" Then
                            If status_string = ">" Then
                                done_wait = 1
                            End If
                        Else
                            found_error("Wait_done status error. No >, b or w status recieved. Status:" & status_string)
                        End If
                    End If
                    Sleep(1)

                End If

            End If
            Sleep(1)
        End While

    End Sub

    ''' <summary>
    ''' Maps found_board 1 to 5 onto X, Y, Z, D and U, appends BoardAddress.Text and waits with
    ''' wait_done_old. Any other value returns at once. Both extended_address_enabled branches send
    ''' the same command.
    ''' </summary>
    Private Sub command_complete()
        If found_board = 1 Then
            If extended_address_enabled = -1 Then
                wait_done_old("X" + BoardAddress.Text)
            Else
                wait_done_old("X" + BoardAddress.Text)
            End If

        End If
        If found_board = 2 Then
            If extended_address_enabled = -1 Then
                wait_done_old("Y" + BoardAddress.Text)
            Else
                wait_done_old("Y" + BoardAddress.Text)
            End If

        End If
        If found_board = 3 Then
            If extended_address_enabled = -1 Then
                wait_done_old("Z" + BoardAddress.Text)
            Else
                wait_done_old("Z" + BoardAddress.Text)
            End If

        End If
        If found_board = 4 Then
            If extended_address_enabled = -1 Then
                wait_done_old("D" + BoardAddress.Text)
            Else
                wait_done_old("D" + BoardAddress.Text)
            End If

        End If
        If found_board = 5 Then
            If extended_address_enabled = -1 Then
                wait_done_old("U" + BoardAddress.Text)
            Else
                wait_done_old("U" + BoardAddress.Text)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Only counts the failure and zeroes pass_grade. error_message is neither stored nor shown.
    ''' </summary>
    Private Sub found_error(ByVal error_message As String)
        error_count = error_count + 1
        pass_grade = 0
    End Sub

    ''' <summary>
    ''' Reads "qP" twice, delay milliseconds apart and expecting status "b", and returns the
    ''' absolute difference. For example, readings of 1000 then 1400 give 400, as do 1400 then 1000.
    ''' A timed-out read leaves result1 or result2 at its previous value, and delay must be at least
    ''' 1 for Sleep.
    ''' </summary>
    Private Function speed_check(ByVal delay As Int64) As Int64
        Sleep(delay)
        If SendCommandwithStatusCheck("qP", "b", "x1 - qP") = -1 Then
            result1 = numeric_value

        End If
        Sleep(delay)

        If SendCommandwithStatusCheck("qP", "b", "x2 - qP") = -1 Then
            result2 = numeric_value

        End If

        If result1 > result2 Then
            resultf = result1 - result2
        Else
            resultf = result2 - result1
        End If

        Return resultf


    End Function

    ''' <summary>
    ''' With option6 nonzero, sends "P3," followed by the three values, then the mode command, each
    ''' expecting "&gt;". Otherwise sends one "P" command, ignoring mode; for example, power 50,
    ''' idle 10 and decay 2 give "P50,10,2".
    ''' </summary>
    Private Sub set_motor_power(ByVal power As Int32, ByVal idle As Int32, ByVal decay As Int32, ByVal mode As String)
        If option6 <> 0 Then  ' Low level power setting

            tempstring = "P3," & power & "," & idle & "," & decay

            SendCommandwithStatusCheck(tempstring, ">", "px1 - " + tempstring)

            SendCommandwithStatusCheck(mode, ">", "px2 - " + mode)

        Else  ' Old fashioned number (0 to 100) power setting
            tempstring = "P" & power & "," & idle & "," & decay

            SendCommandwithStatusCheck(tempstring, ">", "px3 - " + tempstring) 'Set motor power
        End If

    End Sub
    ''' <summary>
    ''' Sends two commands without the prefix and reads no replies, pausing 100 and 200 ms after
    ''' them. The lead-in is "GGG" with extended addressing and "GG" otherwise. Any reply bytes are
    ''' dropped by the next RawSendCommand.
    ''' </summary>
    Private Sub erase_ieeprom()  ' Erase IEEPROM
        If extended_address_enabled = -1 Then
            RawSendCommand("GGG*", -1)
            Sleep(100)
            RawSendCommand("GGGZ", -1)
            Sleep(200)
        Else
            RawSendCommand("GG*", -1)
            Sleep(100)
            RawSendCommand("GGZ", -1)
            Sleep(200)
        End If

    End Sub

    ''' <summary>
    ''' Stores count lines from collect_response in raw_ieeprom from index 1, leaving index 0
    ''' untouched. A line that times out is stored as an empty string, and reading goes on. A count
    ''' of 0 or less stores nothing.
    ''' </summary>
    Private Sub read_multiple_lines(ByVal count)
        rxd_loop_count = 1
        While count > 0
            raw_ieeprom(rxd_loop_count) = collect_response()
            rxd_loop_count = rxd_loop_count + 1
            count = count - 1
        End While

    End Sub
    ''' <summary>
    ''' Each reply overwrites the shared response fields, so afterwards they hold only the last
    ''' reply read.
    ''' </summary>
    Private Sub collect_remainder_of_BD_response()

        ' Clearing response_string first makes the loop run at least once. Replies are read until
        ' the data is "-2147483648", the lowest Int32 value, or until a reply times out.
        response_string = ""
        While (response_string <> "-2147483648")
            If GetResponse() = 0 Then
                Exit While
            End If
        End While

    End Sub
    ''' <summary>
    ''' Types 60 and above index board_type_string from 0, so 60 gives entry 0 and 63 gives entry 3.
    ''' Lower types show a message and return question marks.
    ''' </summary>
    Private Function find_board_type(ByVal boardtype As Int32) As String
        If boardtype >= 60 Then
            Return board_type_string(boardtype - 60)
        End If

        ' Message Above oldest acceptable SELRODOR Configuration Programmer Editor
        MessageBox.Show("Error: Please use the older SELRODOR Configuration program for the -3x controllers")

        Return "?????????"


    End Function
#End Region

#Region "Form 1 - Set data fields (from board) to default"

#End Region

#Region "Form 1 - Set board data fields from screen values"


#End Region


End Class
