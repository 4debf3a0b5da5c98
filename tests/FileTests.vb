Imports System.IO
Imports Xunit

Public Class FileTests

    <Fact>
    Public Sub SaveWritesTheFieldsInOrder()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            Read(form, "9600")
            form.XSteppingMode.SelectedIndex = 4
            Dim path As String = IO.Path.GetFullPath("board.cfg")
            AnswerFileDialog(path)
            form.SaveToDisk.PerformClick()

            Dim lines As String() = File.ReadAllLines(path)
            Assert.Equal(11 + 13, lines.Length)
            Assert.Equal("1", lines(0))
            Assert.Equal("1", lines(2))
            Assert.Equal("""0""", lines(4))
            Assert.Equal("""R""", lines(7))
            Assert.Equal("""400""", lines(11))
            Assert.Equal("4", lines(22))
        End Using
    End Sub

    <Fact>
    Public Sub LoadPutsEverySavedValueBack()
        Using board As New BoardStandIn("--axes XY --type 63"), form As Form1 = ShowForm()
            Read(form, "9600")
            Dim path As String = IO.Path.GetFullPath("board.cfg")
            AnswerFileDialog(path)
            form.SaveToDisk.PerformClick()

            form.ProgramAxisConfiguration.Checked = False
            form.BoardAddress.Text = "9"
            form.Radix.SelectedIndex = 1
            form.XBeginVelocity.Text = "1"
            form.XMotorMovement.SelectedIndex = 1
            form.YBeginVelocity.Text = "2"
            form.YSteppingMode.SelectedIndex = 5
            AnswerFileDialog(path)
            form.LoadFromDisk.PerformClick()

            Assert.True(form.ProgramAxisConfiguration.Checked)
            Assert.Equal("0", form.BoardAddress.Text)
            Assert.Equal(0, form.Radix.SelectedIndex)
            Assert.Equal("400", form.XBeginVelocity.Text)
            Assert.Equal(0, form.XMotorMovement.SelectedIndex)
            Assert.Equal("500", form.YBeginVelocity.Text)
            Assert.Equal(1, form.YSteppingMode.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFormAndTheFolderAsTheyWere()
        Using board As New BoardStandIn(""), form As Form1 = ShowForm()
            Read(form, "9600")
            form.XBeginVelocity.Text = "1"
            AnswerFileDialog(Nothing)
            form.SaveToDisk.PerformClick()
            AnswerFileDialog(Nothing)
            form.LoadFromDisk.PerformClick()

            Assert.Empty(Directory.GetFiles(".", "*.cfg"))
            Assert.Equal("1", form.XBeginVelocity.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LoadReadsAsManyAxisBlocksAsTheFileHolds()
        Using board As New BoardStandIn("--axes XY --type 63"), form As Form1 = ShowForm()
            Read(form, "9600")
            Dim path As String = IO.Path.GetFullPath("one-axis.cfg")
            File.WriteAllLines(path, {"1", "1", "1", "0", """0""", "0", "0", """R""", """T""", "0", "0", """700""", """4000""",
                                      """20""", """0""", """10000""", "0", """50""", """10""", """2""", """0""", """1""", "3", "0"})
            AnswerFileDialog(path)
            form.LoadFromDisk.PerformClick()

            Assert.Equal("700", form.XBeginVelocity.Text)
            Assert.Equal(3, form.XSteppingMode.SelectedIndex)
            Assert.Equal("500", form.YBeginVelocity.Text)
        End Using
    End Sub

End Class
