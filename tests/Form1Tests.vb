Public Class Form1Tests
    <Fact>
    Public Sub ExecutesACommandAndQueriesItsValueBack()
        StartedApp.Start(Sub(f)
                             Dim main = CType(f, DrariNix.Form1)
                             main.CommandBox.Text = "atom-count 12"
                             main.ExecuteButton.PerformClick()
                             main.CommandBox.Text = "atom-count"
                             main.QueryButton.PerformClick()
                             Assert.Equal({"> atom-count 12", "? atom-count", "12", ""}, main.OutputBox.Lines)
                         End Sub)
    End Sub

    <Fact>
    Public Sub ShowsTheHostsMessageForARefusedCommand()
        StartedApp.Start(Sub(f)
                             Dim main = CType(f, DrariNix.Form1)
                             main.ExecuteButton.PerformClick()
                             main.CommandBox.Text = "never-set"
                             main.QueryButton.PerformClick()
                             Assert.Equal({"> ", "empty script", "? never-set", "no variable named 'never-set'", ""}, main.OutputBox.Lines)
                         End Sub)
    End Sub
End Class
