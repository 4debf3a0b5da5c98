Imports System.ComponentModel
Imports System.Reflection
Imports Xunit

Public Class MenuTests

    <Fact>
    Public Sub AboutShowsTheAssemblyTitleAndClosesOnOK()
        Using form As Form1 = ShowForm()
            Dim about As AboutBox1 = Nothing
            AnswerDialog(Sub(dialog)
                             about = TryCast(dialog, AboutBox1)
                             Find(Of Button)(dialog).Single(Function(b) b.Text = "OK").PerformClick()
                         End Sub)
            form.AboutToolStripMenuItem.PerformClick()
            Assert.NotNull(about)
            ' My.Application.Info describes the entry assembly: VelriVio.exe when the program runs.
            Dim entry As Assembly = Assembly.GetEntryAssembly()
            Assert.Equal(entry.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, about.LabelTitle.Text)
            Assert.Equal("Version " & entry.GetName().Version.ToString(), about.LabelVersion.Text)
            Assert.False(about.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsItsResourceText()
        Using form As Form1 = ShowForm()
            Dim text As String = Nothing
            AnswerDialog(Sub(dialog)
                             text = CType(dialog, Help).TextBox1.Text
                             CType(dialog, Help).OK_Button.PerformClick()
                         End Sub)
            form.HelpToolStripMenuItem.PerformClick()
            Assert.Equal(New ComponentResourceManager(GetType(Help)).GetString("TextBox1.Text"), text)
            Assert.Contains("Read Configuration", text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Dim form As Form1 = ShowForm()
        form.ToolStripMenuItem1.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class
