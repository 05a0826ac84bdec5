Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        hbInitAPI()
        If hbConnect(Command()) = 0 Then Report("Could not connect to the host: " & HostError())
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        hbDisconnect()
        hbExit()
    End Sub

    Private Sub ExecuteButton_Click(sender As Object, e As EventArgs) Handles ExecuteButton.Click
        Report("> " & CommandBox.Text)
        If hbExecTxt(CommandBox.Text) = 0 Then Report(HostError())
    End Sub

    Private Sub QueryButton_Click(sender As Object, e As EventArgs) Handles QueryButton.Click
        Report("? " & CommandBox.Text)
        Dim answer = hbQueryTxt(CommandBox.Text)
        Report(If(answer, HostError()))
    End Sub

    ''' <summary>
    ''' The host's message for its last failure. hbLastError fills the text it is handed up to a
    ''' null character, so what follows that is left out.
    ''' </summary>
    Private Function HostError() As String
        Dim buff = Space(256)
        hbLastError(buff)
        Return Split(buff, vbNullChar)(0)
    End Function

    Private Sub Report(line As String)
        OutputBox.AppendText(line & vbCrLf)
    End Sub
End Class
