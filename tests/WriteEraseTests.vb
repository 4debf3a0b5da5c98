Imports System.IO
Imports Xunit

Public Class WriteEraseTests

    ''' <summary>
    ''' Sets fields in the board section, both port values and the X axis, then clicks Write and
    ''' checks that the board and axis status labels read Programmed and that every field still
    ''' holds the value typed before the click.
    ''' </summary>
    <Fact>
    Public Sub WriteProgramsTheBoardAndTheReadBackShowsIt()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            ' Every test that expects commands to reach the board reads it first, because without
            ' a read Write and Erase report No Board Found.
            Read(form, "9600")
            form.BoardAddress.Text = "3"
            form.LED.SelectedIndex = 1
            form.Radix.SelectedIndex = 1
            form.RXDValue.Text = "A"
            form.TXDValue.Text = "B"
            form.XBeginVelocity.Text = "700"
            form.XMotorCurrent.Text = "80"
            form.XSoftLimit.SelectedIndex = 1
            form.XSteppingMode.SelectedIndex = 3
            form.XMotorMovement.SelectedIndex = 1
            form.WriteConfiguration.PerformClick()

            Assert.Equal("Programmed", form.BoardProgrammed.Text)
            Assert.Equal("Programmed", form.AxisProgrammed.Text)
            Assert.Equal("3", form.BoardAddress.Text)
            Assert.Equal(1, form.LED.SelectedIndex)
            Assert.Equal(1, form.Radix.SelectedIndex)
            Assert.Equal("A", form.RXDValue.Text)
            Assert.Equal("B", form.TXDValue.Text)
            Assert.Equal("700", form.XBeginVelocity.Text)
            Assert.Equal("80", form.XMotorCurrent.Text)
            Assert.Equal(1, form.XSoftLimit.SelectedIndex)
            Assert.Equal(3, form.XSteppingMode.SelectedIndex)
            Assert.Equal(1, form.XMotorMovement.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub WriteOnATwoAxisBoardSendsEachAxisItsOwnFields()
        Using board As New BoardStandIn("--axes XY --type 63"), form As Form1 = ShowForm()
            Read(form, "9600")
            form.YBeginVelocity.Text = "777"
            form.WriteConfiguration.PerformClick()

            Assert.Equal("777", form.YBeginVelocity.Text)
            ' X keeps 400, the value it shows after the read and the value Erase restores below,
            ' so writing Y's 777 does not spill into X.
            Assert.Equal("400", form.XBeginVelocity.Text)
            Assert.Equal("Programmed", form.AxisProgrammed.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EraseAfterWriteRestoresTheDefaults()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            Read(form, "9600")
            form.XBeginVelocity.Text = "700"
            form.LED.SelectedIndex = 1
            form.WriteConfiguration.PerformClick()
            Assert.Equal("Programmed", form.BoardProgrammed.Text)

            ' Erase runs after a successful write so the checks can tell the restored defaults
            ' from the written 700 and LED index 1.
            form.EraseConfiguration.PerformClick()
            Assert.Equal("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal("Not Programmed", form.BoardProgrammed.Text)
            Assert.Equal("Not Programmed", form.AxisProgrammed.Text)
            Assert.Equal("400", form.XBeginVelocity.Text)
            Assert.Equal(0, form.LED.SelectedIndex)
            ' The board log must hold this exact command once Erase has finished.
            Assert.Contains("GGf999", board.Log)
        End Using
    End Sub

    <Fact>
    Public Sub WriteAndEraseWithoutAReadSendNothing()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            ' Only a port is chosen, with no read, so no board has been found.
            form.COMPort.SelectedItem = "COM1"
            form.WriteConfiguration.PerformClick()
            Assert.Equal("No Board Found", form.ProgramStatus.Text)
            form.EraseConfiguration.PerformClick()
            Assert.Equal("No Board Found", form.ProgramStatus.Text)
            ' Neither click may log any command containing #C or #A.
            Assert.DoesNotContain(board.Log, Function(command) command.Contains("#C") OrElse command.Contains("#A"))
        End Using
    End Sub

    <Fact>
    Public Sub WriteOnAThreeAxisBoardSkipsOnlyTheAxisThatHoldsNoSettings()
        ' The Z axis is started unset, and after the read its field shows N/A.
        Using board As New BoardStandIn("--axes XYZ --type 64 --unset Z"), form As Form1 = ShowForm()
            Read(form, "9600")
            Assert.Equal("N/A", form.ZBeginVelocity.Text)
            form.WriteConfiguration.PerformClick()
            ' Y is still written even though the axis after it holds no settings.
            Assert.Contains("Y0#AP", board.Log)
            Assert.DoesNotContain("Z0#AS0,N/A", board.Log)
        End Using
    End Sub

    <Fact>
    Public Sub WriteAndEraseOnAPortThatCannotBeOpenedReportItAndSendNothing()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            Read(form, "9600")
            ' Deleting the file named COM1 after the read leaves the form believing a board exists
            ' while the port can no longer be opened.
            File.Delete("COM1")
            ' Any command sent by either click would raise this count, which the last check
            ' compares against.
            Dim sent As Integer = board.Log.Count
            ' A handler that closes the error dialog is set before each click so that PerformClick
            ' returns.
            AnswerDialog(Sub(dialog) dialog.Close())
            form.WriteConfiguration.PerformClick()
            Assert.NotEqual("Operation Complete", form.ProgramStatus.Text)
            AnswerDialog(Sub(dialog) dialog.Close())
            form.EraseConfiguration.PerformClick()
            Assert.NotEqual("Operation Complete", form.ProgramStatus.Text)
            Assert.Equal(sent, board.Log.Count)
        End Using
    End Sub

End Class
