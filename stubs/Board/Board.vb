' Stand-in for a stepper-motor controller board, for running and testing the program where no
' board can be had. It is not the board's firmware: it opens a pseudo-terminal, links LINK to it
' and answers the configuration commands that the program sends, keeping the settings in memory.
'
' Board.exe LINK [--baud N] [--address N] [--axes LETTERS] [--type N] [--extended]
'           [--unset LETTERS] [--stall COMMAND]
' --unset names axes that hold no settings: their #AD lines are the bare prefix. --stall sends the
' reply to COMMAND without its carriage return, which follows only a minute later.
Imports System.Runtime.InteropServices

Module Board

    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Private Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buffer As Byte(), ByVal count As IntPtr) As IntPtr
    Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios As Byte()) As Integer
    Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal action As Integer, ByVal termios As Byte()) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (ByVal termios As Byte())
    Private Declare Function cfgetispeed Lib "libc" (ByVal termios As Byte()) As UInteger
    Private Declare Function symlink Lib "libc" (ByVal target As String, ByVal link As String) As Integer
    Private Declare Function unlink Lib "libc" (ByVal path As String) As Integer

    Private Const O_RDWR_NOCTTY As Integer = &H102
    ' The rates the program scans, in the order of its lists, and Linux's speed code (Bnnnn) for each.
    Private ReadOnly Rates As Integer() = {9600, 19200, 38400, 57600, 115200, 230400, 460800}
    Private ReadOnly SpeedCodes As UInteger() = {13, 14, 15, 4097, 4098, 4099, 4100}

    Private baud As Integer = 9600
    Private address As Integer = 0
    Private axes As String = "X"
    Private board_type As Integer = 67
    Private extended As Boolean = False
    Private unset As String = ""
    Private stall As String = Nothing

    ' Reply lines 1 to 12 of #CD, and lines 1 to 24 of #AD for each axis letter; index 0 is unused.
    Private configuration As String()
    Private ReadOnly axis_settings As New Dictionary(Of Char, String())

    Private master As Integer
    Private terminal As Integer

    Function Main(ByVal args As String()) As Integer
        Dim link As String = args(0)
        For i As Integer = 1 To args.Length - 1
            Select Case args(i)
                Case "--baud" : i += 1 : baud = CInt(args(i))
                Case "--address" : i += 1 : address = CInt(args(i))
                Case "--axes" : i += 1 : axes = args(i).ToUpperInvariant()
                Case "--type" : i += 1 : board_type = CInt(args(i))
                Case "--extended" : extended = True
                Case "--unset" : i += 1 : unset = args(i).ToUpperInvariant()
                Case "--stall" : i += 1 : stall = args(i)
            End Select
        Next

        master = posix_openpt(O_RDWR_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then
            Console.Error.WriteLine("Board: no pseudo-terminal")
            Return 1
        End If
        Dim terminal_name As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' The terminal side stays open here, so the link survives each time the program closes it.
        terminal = open(terminal_name, O_RDWR_NOCTTY)
        Dim termios(63) As Byte
        tcgetattr(terminal, termios)
        cfmakeraw(termios)
        tcsetattr(terminal, 0, termios)
        unlink(link)
        If symlink(terminal_name, link) <> 0 Then
            Console.Error.WriteLine("Board: cannot link " & link)
            Return 1
        End If

        erase_configuration()
        For Each axis As Char In axes
            erase_axis(axis)
        Next
        Console.WriteLine("Board: " & link & " -> " & terminal_name & " at " & baud)

        Dim line As New Text.StringBuilder()
        Dim buffer(255) As Byte
        While True
            Dim count As Integer = read(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            If count <= 0 Then
                Threading.Thread.Sleep(10)
                Continue While
            End If
            For i As Integer = 0 To count - 1
                If buffer(i) = 13 Then
                    Console.WriteLine(line.ToString())
                    answer(line.ToString())
                    line.Clear()
                Else
                    line.Append(ChrW(buffer(i)))
                End If
            Next
        End While
        Return 0
    End Function

    ''' <summary>
    ''' Replies to one command, or stays silent when the port runs at another rate or the command
    ''' is for another letter or address.
    ''' </summary>
    Private Sub answer(ByVal command As String)
        Dim termios(63) As Byte
        tcgetattr(terminal, termios)
        If cfgetispeed(termios) <> SpeedCodes(Array.IndexOf(Rates, baud)) Then Return

        Dim address_length As Integer = If(extended, 2, 1)
        If command.Length < 1 + address_length OrElse axes.IndexOf(command(0)) < 0 Then Return
        Dim sent_address As String = command.Substring(1, address_length)
        If sent_address <> Hex(address).PadLeft(address_length, "0"c) Then Return

        Dim axis As Char = command(0)
        Dim reply_prefix As String = Char.ToLowerInvariant(axis) & sent_address
        Dim body As String = command.Substring(1 + address_length)
        Dim reply As String

        Try
            reply = respond(axis, body, reply_prefix)
        Catch ex As Exception
            reply = "?"
        End Try
        ' #BD, #CD and #AD come back as whole lines; any other reply is a status and its data.
        If Not reply.StartsWith(reply_prefix) Then reply = reply_prefix & reply & vbCr
        If body.Equals(stall) Then
            reply = reply.TrimEnd(ChrW(13))
            Threading.Tasks.Task.Delay(60000).ContinueWith(Sub(t) write(master, {13}, New IntPtr(1)))
        End If
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(reply)
        write(master, bytes, New IntPtr(bytes.Length))
    End Sub

    ''' <summary>
    ''' Returns the status and data of a one-line reply, or whole lines for #BD, #CD and #AD.
    ''' </summary>
    Private Function respond(ByVal axis As Char, ByVal body As String, ByVal reply_prefix As String) As String
        Select Case body
            Case "", "N+0HL" : Return ">"
            Case "v0" : Return ">4"
            Case "v4" : Return ">1"
            Case "v9" : Return ">12"
            Case "v1" : Return ">" & board_type
            Case "v1B", "v11" : Return ">0"
            Case "#BD" : Return lines(reply_prefix, {"", "BD", "0", "4B", "12345", "0", "0", "0", "0", "0", "0"})
            Case "#CD" : Return lines(reply_prefix, configuration)
            Case "#AD" : Return lines(reply_prefix, If(unset.IndexOf(axis) < 0, axis_settings(axis), New String(24) {}))
            Case "#CE" : erase_configuration() : Return ">"
            Case "#CP" : configuration(2) = "1" : Return ">"
            Case "#AE" : erase_axis(axis) : Return ">"
            Case "#AP" : axis_settings(axis)(2) = "1" : Return ">"
        End Select

        If body.StartsWith("#CS") OrElse body.StartsWith("#AS") Then
            Dim parts As String() = body.Substring(3).Split(","c)
            Dim n As Integer = CInt(parts(0))
            Dim value As String = parts(1)
            If body.StartsWith("#CS") Then
                Select Case n
                    Case 0 : configuration(3) = If(value = "H", "16", "10")
                    Case 1, 2, 3 : configuration(n + 3) = value
                    Case 4
                        configuration(8) = AscW(value(0)).ToString()
                        configuration(7) = AscW(value(1)).ToString()
                    Case 5 : configuration(9) = If(value = "E", "1", "0")
                    Case 7 : configuration(11) = If(value = "E", "1", "0")
                    Case Else : Return "?"
                End Select
            Else
                If n = 5 OrElse n = 19 Then value = If(value = "E", "1", "0")
                axis_settings(axis)(n + 3) = value
            End If
            Return ">"
        End If
        Return "?"
    End Function

    Private Function lines(ByVal reply_prefix As String, ByVal values As String()) As String
        Dim text As New Text.StringBuilder()
        For i As Integer = 1 To values.Length - 1
            text.Append(reply_prefix & "#" & values(i) & vbCr)
        Next
        Return text.ToString()
    End Function

    ''' <summary>
    ''' Board settings back to the defaults, not programmed (65535).
    ''' </summary>
    Private Sub erase_configuration()
        configuration = {"", "CD", "65535", "10", CStr(address), CStr(Array.IndexOf(Rates, baud)), "0",
                         CStr(AscW("T"c)), CStr(AscW("R"c)), "0", "0", If(extended, "1", "0"), "0"}
    End Sub

    ''' <summary>
    ''' One axis's settings back to the defaults, not programmed (65535). Begin velocity (400, 500,
    ''' 600) and stepping mode (0, 1, 2) follow the axis's place in --axes, so axes can be told apart.
    ''' </summary>
    Private Sub erase_axis(ByVal axis As Char)
        axis_settings(axis) = {"", "AD", "65535", CStr(400 + 100 * axes.IndexOf(axis)), "4000", "20", "0", "10000", "0", "0", "0", "0", "0", "0", "0", "0",
                               "50", "10", "2", "0", "1", CStr(axes.IndexOf(axis)), "0", "0", "0"}
    End Sub

End Module
