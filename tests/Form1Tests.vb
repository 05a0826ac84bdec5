''' <summary>
''' Drives Form1 through StartedApp by pressing its buttons and resizing its window, then reads
''' OutputBox and the control bounds. Each check runs once the main window is shown, so Load has
''' already connected to the host and kept the control sizes.
''' </summary>
Public Class Form1Tests
    <Fact>
    Public Sub ExecutesACommandAndQueriesItsValueBack()
        StartedApp.Start(Sub(f)
                             Dim main = CType(f, DrariNix.Form1)
                             main.CommandBox.Text = "atom-count 12"
                             main.ExecuteButton.PerformClick()
                             main.CommandBox.Text = "atom-count"
                             main.QueryButton.PerformClick()
                             ' Report ends each line with vbCrLf, so Lines has a trailing empty
                             ' entry, and the query's answer 12 is a line of its own.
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
                             ' An empty CommandBox still echoes "> " before the host's refusal,
                             ' and a query that returns Nothing reports HostError instead.
                             Assert.Equal({"> ", "empty script", "? never-set", "no variable named 'never-set'", ""}, main.OutputBox.Lines)
                         End Sub)
    End Sub

    <Fact>
    Public Sub ScalesItsControlsWithTheWindow()
        StartedApp.Start(Sub(f)
                             Dim box = CType(f, DrariNix.Form1).OutputBox
                             Dim first = box.Bounds, fontSize = box.Font.Size, size = f.ClientSize
                             f.ClientSize = New Size(size.Width * 2, size.Height * 2)
                             ' Both factors are 2, so Resize doubles the bounds kept at Load and
                             ' scales the font by the smaller factor, also 2.
                             Assert.Equal(New Rectangle(first.X * 2, first.Y * 2, first.Width * 2, first.Height * 2), box.Bounds)
                             Assert.Equal(fontSize * 2, box.Font.Size)
                             f.ClientSize = size
                             Assert.Equal(first, box.Bounds)
                             Assert.Equal(fontSize, box.Font.Size)
                         End Sub)
    End Sub

    <Fact>
    Public Sub KeepsAFontWhenTheWindowHasNoSize()
        StartedApp.Start(Sub(f)
                             Dim box = CType(f, DrariNix.Form1).OutputBox
                             Dim first = box.Bounds, fontSize = box.Font.Size, size = f.ClientSize
                             ' Size.Empty makes both factors 0, so the bounds go to zero and the
                             ' font step is skipped.
                             f.ClientSize = Size.Empty
                             Assert.Equal(fontSize, box.Font.Size)
                             f.ClientSize = size
                             ' The bounds come back because Resize always scales from the ones
                             ' kept at Load, not from the zeroed ones.
                             Assert.Equal(first, box.Bounds)
                         End Sub)
    End Sub
End Class
