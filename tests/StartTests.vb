' Turns off parallel test runs for this assembly and checks that startup shows a visible Form1
' titled DrariNix.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub TheStartOpensForm1()
        StartedApp.Start(Sub(f)
                             Assert.IsType(Of DrariNix.Form1)(f)
                             Assert.True(f.Visible)
                             Assert.Equal("DrariNix", f.Text)
                         End Sub)
    End Sub
End Class
