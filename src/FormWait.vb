Public Class FormWait

    'Form Wait  ( shown while a long search runs; Stop asks the search to end )

    Private Sub FormWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each search starts afresh, whichever window started it.
        StopCalculation = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The searches test the shared flag StopCalculation and end early when it is True. The
        ' search that showed this window also closes it.
        StopCalculation = True
        Label1.Text = "Stopping..."
    End Sub

End Class
