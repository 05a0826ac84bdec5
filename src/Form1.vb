Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_FormWid = ClientSize.Width
        m_FormHgt = ClientSize.Height
        For i = 0 To Controls.Count - 1
            With Controls(i)
                m_ControlPositions(i).Left = .Left
                m_ControlPositions(i).Top = .Top
                m_ControlPositions(i).Width = .Width
                m_ControlPositions(i).Height = .Height
                m_ControlPositions(i).FontSize = .Font.Size
            End With
        Next
        hbInitAPI()
        If hbConnect(Command()) = 0 Then Report("Could not connect to the host: " & HostError())
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        hbDisconnect()
        hbExit()
    End Sub

    ''' <summary>
    ''' Scales each control's place, size and font from what Load kept by the window's new size over
    ''' the kept one. Nothing is kept before Load, and a minimized window has no size to scale to.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If m_FormWid = 0 OrElse m_FormHgt = 0 Then Exit Sub
        Dim x = ClientSize.Width / m_FormWid, y = ClientSize.Height / m_FormHgt
        For i = 0 To Controls.Count - 1
            With m_ControlPositions(i)
                Controls(i).SetBounds(CInt(.Left * x), CInt(.Top * y), Math.Max(0, CInt(.Width * x)), Math.Max(0, CInt(.Height * y)))
                Dim size = .FontSize * Math.Min(x, y)
                If size > 0 Then Controls(i).Font = New Font(Controls(i).Font.FontFamily, size, Controls(i).Font.Style)
            End With
        Next
    End Sub

    Private Sub ExecuteButton_Click(sender As Object, e As EventArgs) Handles ExecuteButton.Click
        Report("> " & CommandBox.Text)
        If hbExecTxt(CommandBox.Text) = 0 Then Report(HostError())
    End Sub

    Private Sub QueryButton_Click(sender As Object, e As EventArgs) Handles QueryButton.Click
        Report("? " & CommandBox.Text)
        Report(If(hbQueryTxt(CommandBox.Text), HostError()))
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
