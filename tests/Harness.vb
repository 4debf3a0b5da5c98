Imports Xunit
Imports System.Diagnostics
Imports System.IO

''' <summary>
''' Starts the board stand-in (stubs/Board) on a pseudo-terminal linked as COM1 in a fresh working
''' folder, the folder the program then opens COM1 in, and collects the commands it logs.
''' </summary>
Public Class BoardStandIn
    Implements IDisposable

    Private ReadOnly lines As New List(Of String)
    Private ReadOnly board As Process

    Public Sub New(ByVal arguments As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(BoardStandIn).Assembly.Location), "Board.exe")
        board = New Process()
        board.StartInfo = New ProcessStartInfo("mono", """" & exe & """ COM1 " & arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        AddHandler board.OutputDataReceived, Sub(sender, e)
                                                 If e.Data IsNot Nothing Then SyncLock lines : lines.Add(e.Data) : End SyncLock
                                             End Sub
        board.Start()
        board.BeginOutputReadLine()
        Dim deadline As Date = Now.AddSeconds(20)
        While lines.Count = 0 AndAlso Now < deadline
            Threading.Thread.Sleep(50)
        End While
        Assert.True(File.Exists("COM1"), "the board stand-in did not start")
    End Sub

    ''' <summary>
    ''' The commands received so far, after the start line.
    ''' </summary>
    Public ReadOnly Property Log As List(Of String)
        Get
            SyncLock lines
                Return lines.Skip(1).ToList()
            End SyncLock
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        board.Kill()
        board.WaitForExit()
    End Sub
End Class

Public Module Harness

    ''' <summary>
    ''' Creates the main window as the program's start does and shows it.
    ''' </summary>
    Public Function ShowForm() As Form1
        Dim form As New Form1()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Picks COM1 and, when given, a baud rate, then clicks Read Configuration.
    ''' </summary>
    Public Sub Read(ByVal form As Form1, Optional ByVal rate As String = Nothing)
        form.COMPort.SelectedItem = "COM1"
        If rate IsNot Nothing Then form.UserBaudRate.SelectedItem = rate
        form.ReadConfiguration.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the modal dialog that the next click opens: a timer started before the click finds
    ''' the dialog in Application.OpenForms and hands it to answer.
    ''' </summary>
    Public Sub AnswerDialog(ByVal answer As Action(Of Form))
        Dim timer As New Timer() With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms
                                       If dialog.Modal AndAlso dialog.Visible Then
                                           timer.Stop()
                                           answer(dialog)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the file dialog that the next click opens: types path into its file name box and
    ''' clicks Save or Open, or clicks Cancel when path is Nothing.
    ''' </summary>
    Public Sub AnswerFileDialog(ByVal path As String)
        AnswerDialog(Sub(dialog)
                         Dim buttons As List(Of Button) = Find(Of Button)(dialog)
                         If path Is Nothing Then
                             buttons.Single(Function(b) b.Text = "Cancel").PerformClick()
                         Else
                             Find(Of ComboBox)(dialog).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                             buttons.Single(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                         End If
                     End Sub)
    End Sub

    ''' <summary>
    ''' Every control of a given type inside a form, however deeply nested.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(DirectCast(child, T))
            found.AddRange(Find(Of T)(child))
        Next
        Return found
    End Function

End Module
