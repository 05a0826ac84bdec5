''' <summary>
''' Starts the program as its own Sub Main does, through My.MyApplication, runs a check on the main
''' window once it is shown, closes it and hands on whatever the check threw.
''' </summary>
Friend Class StartedApp
    Inherits DrariNix.My.MyApplication

    Private ReadOnly check As Action(Of Form)
    Private failure As Exception

    Private Sub New(check As Action(Of Form))
        Me.check = check
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        MyBase.OnCreateMainForm()
        AddHandler MainForm.Shown, AddressOf OnShown
    End Sub

    Private Sub OnShown(sender As Object, e As EventArgs)
        Try
            check(MainForm)
        Catch ex As Exception
            failure = ex
        End Try
        MainForm.Close()
    End Sub

    Shared Sub Start(check As Action(Of Form))
        Dim app As New StartedApp(check)
        app.Run(New String() {})
        If app.failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(app.failure).Throw()
    End Sub
End Class
