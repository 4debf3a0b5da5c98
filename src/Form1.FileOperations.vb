' Saves the board and axis settings shown on the form to a plain text .cfg file, loads them back,
' and handles the About, Help and exit menu items. SaveToDisk_Click writes an eleven-field header
' that includes the axis count, then one 13-field block per axis, X then Y then Z, depending on
' axis_count. LoadFromDisk_Click reads the same fields back, in the same order, straight into the
' controls. The two methods share nothing but this file layout, so a field added, removed or moved
' in one must change identically in the other, or every later field lands in the wrong control.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "File Operations"
    Private Sub LoadFromDisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFromDisk.Click

        ' The dialog opens in the user's Documents folder and lists only .cfg files, and pressing
        ' Cancel returns before any file is opened.
        Dim openconfigurationfile As New OpenFileDialog()

        openconfigurationfile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        openconfigurationfile.Filter = "Configuration File (*.cfg)|*.cfg"

        If openconfigurationfile.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim mylocation As String = openconfigurationfile.FileName

        ' FreeFile supplies an unused file number, which every Input call below and the final
        ' FileClose use to refer to this open file.
        Dim iFileNum As Integer = FreeFile()
        FileOpen(iFileNum, mylocation, OpenMode.Input)

        ' The file's third field holds the axis count at save time, which sets how many axis
        ' blocks follow.
        Dim saved_axis_count As Integer

        ' Each Input reads the next delimited field and assigns it straight to the control
        ' property, so this order must match the WriteLine order in SaveToDisk_Click exactly; the
        ' third field goes into the local count rather than a control.
        Input(iFileNum, ProgramBoardConfiguration.CheckState)
        Input(iFileNum, ProgramAxisConfiguration.CheckState)
        Input(iFileNum, saved_axis_count)
        Input(iFileNum, Radix.SelectedIndex)
        Input(iFileNum, BoardAddress.Text)
        Input(iFileNum, Baudrate.SelectedIndex)
        Input(iFileNum, LED.SelectedIndex)
        Input(iFileNum, RXDValue.Text)
        Input(iFileNum, TXDValue.Text)
        Input(iFileNum, RTOS.SelectedIndex)
        Input(iFileNum, ExtendedAddress.SelectedIndex)

        ' How many axis blocks are read depends on the file, so a file saved with another count
        ' still fills each axis from its own block.
        If (saved_axis_count >= 1) Then
            Input(iFileNum, XBeginVelocity.Text)
            Input(iFileNum, XEndVelocity.Text)
            Input(iFileNum, XSlope.Text)
            Input(iFileNum, XSoftLowLimit.Text)
            Input(iFileNum, XSoftHighLimit.Text)
            Input(iFileNum, XSoftLimit.SelectedIndex)
            Input(iFileNum, XMotorCurrent.Text)
            Input(iFileNum, XIdleCurrent.Text)
            Input(iFileNum, XDecayControl.Text)
            Input(iFileNum, XMotorDelay.Text)
            Input(iFileNum, XPrescaler.Text)
            Input(iFileNum, XSteppingMode.SelectedIndex)
            Input(iFileNum, XMotorMovement.SelectedIndex)
        End If

        ' For example, a file saved with a count of 2 holds 11 header fields plus the X and Y
        ' blocks, 37 fields in all, and loading it leaves the Z controls unchanged.
        If (saved_axis_count >= 2) Then
            Input(iFileNum, YBeginVelocity.Text)
            Input(iFileNum, YEndVelocity.Text)
            Input(iFileNum, YSlope.Text)
            Input(iFileNum, YSoftLowLimit.Text)
            Input(iFileNum, YSoftHighLimit.Text)
            Input(iFileNum, YSoftLimit.SelectedIndex)
            Input(iFileNum, YMotorCurrent.Text)
            Input(iFileNum, YIdleCurrent.Text)
            Input(iFileNum, YDecayControl.Text)
            Input(iFileNum, YMotorDelay.Text)
            Input(iFileNum, YPrescaler.Text)
            Input(iFileNum, YSteppingMode.SelectedIndex)
            Input(iFileNum, YMotorMovement.SelectedIndex)
        End If

        ' The Z block is read only when the count is exactly 3, the same test SaveToDisk_Click
        ' uses when writing it.
        If (saved_axis_count = 3) Then
            Input(iFileNum, ZBeginVelocity.Text)
            Input(iFileNum, ZEndVelocity.Text)
            Input(iFileNum, ZSlope.Text)
            Input(iFileNum, ZSoftLowLimit.Text)
            Input(iFileNum, ZSoftHighLimit.Text)
            Input(iFileNum, ZSoftLimit.SelectedIndex)
            Input(iFileNum, ZMotorCurrent.Text)
            Input(iFileNum, ZIdleCurrent.Text)
            Input(iFileNum, ZDecayControl.Text)
            Input(iFileNum, ZMotorDelay.Text)
            Input(iFileNum, ZPrescaler.Text)
            Input(iFileNum, ZSteppingMode.SelectedIndex)
            Input(iFileNum, ZMotorMovement.SelectedIndex)
        End If

        ' Closing releases the file number for later FreeFile calls.
        FileClose(iFileNum)

    End Sub

    Private Sub SaveToDisk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToDisk.Click

        Dim saveconfigurationfile As New SaveFileDialog()

        ' This uses the same folder and filter as the load dialog, so saved files show up there
        ' when loading.
        saveconfigurationfile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        saveconfigurationfile.Filter = "Configuration File (*.cfg)|*.cfg"

        If saveconfigurationfile.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim mylocation As String = saveconfigurationfile.FileName

        Dim iFileNum As Integer = FreeFile()
        ' Output mode creates the file or replaces an existing one of that name, so the whole
        ' configuration is rewritten on each save.
        FileOpen(iFileNum, mylocation, OpenMode.Output)

        ' Each WriteLine writes one value on its own line, with strings quoted, which is the form
        ' that Input in LoadFromDisk_Click reads back field by field.
        WriteLine(iFileNum, ProgramBoardConfiguration.CheckState)
        WriteLine(iFileNum, ProgramAxisConfiguration.CheckState)
        ' LoadFromDisk_Click reads this field to know how many axis blocks follow.
        WriteLine(iFileNum, axis_count)
        WriteLine(iFileNum, Radix.SelectedIndex)
        WriteLine(iFileNum, BoardAddress.Text)
        WriteLine(iFileNum, Baudrate.SelectedIndex)
        WriteLine(iFileNum, LED.SelectedIndex)
        WriteLine(iFileNum, RXDValue.Text)
        WriteLine(iFileNum, TXDValue.Text)
        WriteLine(iFileNum, RTOS.SelectedIndex)
        WriteLine(iFileNum, ExtendedAddress.SelectedIndex)

        ' This is the same test as "saved_axis_count >= 1" in LoadFromDisk_Click, because the
        ' count is an integer.
        If (axis_count > 0) Then
            WriteLine(iFileNum, XBeginVelocity.Text)
            WriteLine(iFileNum, XEndVelocity.Text)
            WriteLine(iFileNum, XSlope.Text)
            WriteLine(iFileNum, XSoftLowLimit.Text)
            WriteLine(iFileNum, XSoftHighLimit.Text)
            WriteLine(iFileNum, XSoftLimit.SelectedIndex)
            WriteLine(iFileNum, XMotorCurrent.Text)
            WriteLine(iFileNum, XIdleCurrent.Text)
            WriteLine(iFileNum, XDecayControl.Text)
            WriteLine(iFileNum, XMotorDelay.Text)
            WriteLine(iFileNum, XPrescaler.Text)
            WriteLine(iFileNum, XSteppingMode.SelectedIndex)
            WriteLine(iFileNum, XMotorMovement.SelectedIndex)
        End If

        ' With axis_count 3 the file gets 11 header lines plus three 13-line blocks, 50 lines in
        ' all; with 1, only the X block follows the header.
        If (axis_count >= 2) Then
            WriteLine(iFileNum, YBeginVelocity.Text)
            WriteLine(iFileNum, YEndVelocity.Text)
            WriteLine(iFileNum, YSlope.Text)
            WriteLine(iFileNum, YSoftLowLimit.Text)
            WriteLine(iFileNum, YSoftHighLimit.Text)
            WriteLine(iFileNum, YSoftLimit.SelectedIndex)
            WriteLine(iFileNum, YMotorCurrent.Text)
            WriteLine(iFileNum, YIdleCurrent.Text)
            WriteLine(iFileNum, YDecayControl.Text)
            WriteLine(iFileNum, YMotorDelay.Text)
            WriteLine(iFileNum, YPrescaler.Text)
            WriteLine(iFileNum, YSteppingMode.SelectedIndex)
            WriteLine(iFileNum, YMotorMovement.SelectedIndex)
        End If

        If (axis_count = 3) Then
            WriteLine(iFileNum, ZBeginVelocity.Text)
            WriteLine(iFileNum, ZEndVelocity.Text)
            WriteLine(iFileNum, ZSlope.Text)
            WriteLine(iFileNum, ZSoftLowLimit.Text)
            WriteLine(iFileNum, ZSoftHighLimit.Text)
            WriteLine(iFileNum, ZSoftLimit.SelectedIndex)
            WriteLine(iFileNum, ZMotorCurrent.Text)
            WriteLine(iFileNum, ZIdleCurrent.Text)
            WriteLine(iFileNum, ZDecayControl.Text)
            WriteLine(iFileNum, ZMotorDelay.Text)
            WriteLine(iFileNum, ZPrescaler.Text)
            WriteLine(iFileNum, ZSteppingMode.SelectedIndex)
            WriteLine(iFileNum, ZMotorMovement.SelectedIndex)
        End If
        FileClose(iFileNum)

    End Sub

    Private Sub AboutToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Both menu handlers show their forms modally through the default form instance, so this
        ' form waits until the dialog closes.
        AboutBox1.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Help.ShowDialog()
    End Sub

#End Region

#Region "Disable DLM"
    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Timer1 is disabled before the serial port is closed, so no further tick is raised while
        ' the port closes and the form shuts down.
        Timer1.Enabled = False
        SerialPortBoard.Close()
        Me.Close()
    End Sub
#End Region

End Class
