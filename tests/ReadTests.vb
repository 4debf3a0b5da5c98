Imports System.IO
Imports Xunit

Public Class ReadTests

    <Fact>
    Public Sub ScanFindsTheBoardAtItsRateAndAddressAndFillsTheForm()
        Using board As New BoardStandIn("--baud 19200 --address 5 --type 67"), form As Form1 = ShowForm()
            Read(form)
            Assert.Equal("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal("19200", form.UserBaudRate.SelectedItem)
            Assert.Equal("SSMicroMC", form.BoardType.Text)
            Assert.Equal("4.1.12", form.FirmwareVersion.Text)
            Assert.Equal("4B", form.BoardRevision.Text)
            Assert.Equal("12345", form.serial_number.Text)
            Assert.Equal("Not Programmed", form.BoardProgrammed.Text)
            Assert.Equal("5", form.BoardAddress.Text)
            Assert.Equal(1, form.Baudrate.SelectedIndex)
            Assert.Equal("R", form.RXDValue.Text)
            Assert.Equal("T", form.TXDValue.Text)
            Assert.Equal(0, form.Radix.SelectedIndex)
            Assert.Equal("Not Programmed", form.AxisProgrammed.Text)
            Assert.Equal("400", form.XBeginVelocity.Text)
            Assert.Equal("10000", form.XSoftHighLimit.Text)
            Assert.Equal("50", form.XMotorCurrent.Text)
            Assert.Equal(0, form.XSteppingMode.SelectedIndex)
            Assert.True(form.LoadFromDisk.Enabled)
            Assert.True(form.SaveToDisk.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MultiAxisBoardWithExtendedAddressingFillsEachAxisTab()
        Using board As New BoardStandIn("--axes XYZ --type 64 --extended"), form As Form1 = ShowForm()
            form.ExtendedAddressEnable.Checked = True
            Read(form, "9600")
            Assert.Equal("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal("SSXYZMicroLC", form.BoardType.Text)
            Assert.Equal("4B", form.BoardRevision.Text)
            Assert.Equal(1, form.ExtendedAddress.SelectedIndex)
            Assert.Equal({"400", "500", "600"}, {form.XBeginVelocity.Text, form.YBeginVelocity.Text, form.ZBeginVelocity.Text})
            Assert.Equal({0, 1, 2}, {form.XSteppingMode.SelectedIndex, form.YSteppingMode.SelectedIndex, form.ZSteppingMode.SelectedIndex})
            Assert.False(form.RXDValue.Enabled)
            Assert.False(form.TXDValue.Enabled)
            Assert.Contains("Z00#AD", board.Log)
        End Using
    End Sub

    <Fact>
    Public Sub SingleAxisBoardWithExtendedAddressingShowsRevisionAndSerial()
        Using board As New BoardStandIn("--extended"), form As Form1 = ShowForm()
            form.ExtendedAddressEnable.Checked = True
            Read(form, "9600")
            Assert.Equal("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal("4B", form.BoardRevision.Text)
            Assert.Equal("12345", form.serial_number.Text)
            Assert.Equal("400", form.XBeginVelocity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DBoardIsFoundAsType4AndReadWithItsOwnPrefix()
        Using board As New BoardStandIn("--axes D --type 82"), form As Form1 = ShowForm()
            Read(form, "9600")
            Assert.Equal(4, form.found_board)
            Assert.Equal("SSNEMA17", form.BoardType.Text)
            Assert.Equal("Not Programmed", form.BoardProgrammed.Text)
            Assert.Equal("400", form.XBeginVelocity.Text)
            Assert.Equal("R", form.RXDValue.Text)
            Assert.Contains("D0#AD", board.Log)
        End Using
    End Sub

    <Fact>
    Public Sub ReadWithoutPortOrBoardReportsTheError()
        Using board As New BoardStandIn("--baud 19200"), form As Form1 = ShowForm()
            form.ReadConfiguration.PerformClick()
            Assert.Equal("ERROR: Please select COM Port", form.ProgramStatus.Text)
            Assert.Empty(board.Log)

            Read(form, "9600")
            Assert.Equal("No Board Found", form.ProgramStatus.Text)
            Assert.False(form.LoadFromDisk.Enabled)
            Assert.False(form.SaveToDisk.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AReplyWhoseEndNeverComesIsDroppedAndTheReadGoesOn()
        Using board As New BoardStandIn("--stall v9"), form As Form1 = ShowForm()
            Dim clock As Stopwatch = Stopwatch.StartNew()
            Read(form, "9600")
            Assert.InRange(clock.Elapsed.TotalSeconds, 0, 40)
            Assert.Equal("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal("SSMicroMC", form.BoardType.Text)
        End Using
    End Sub

    <Fact>
    Public Sub APortThatCannotBeOpenedIsReportedAndNothingIsSent()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            File.Delete("COM1")
            AnswerDialog(Sub(dialog) dialog.Close())
            Read(form)
            AnswerDialog(Sub(dialog) dialog.Close())
            Read(form, "9600")
            Assert.Equal("No Board Found", form.ProgramStatus.Text)
            Assert.Empty(board.Log)
        End Using
    End Sub

End Class
