Public Class AboutBox1

    ''' <summary>
    ''' Shows the program's title, version and copyright as the assembly records them.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.LabelTitle.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

    ''' <summary>
    ''' Sets the result that Form1's AboutBox1.ShowDialog call returns, then closes the dialog.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
