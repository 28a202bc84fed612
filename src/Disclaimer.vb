''' <summary>
''' Centres the disclaimer window on the screen when it loads and closes it when its OK button is
''' clicked.
''' </summary>
Public Class Disclaimer

    Private Sub Disclaimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
    End Sub

    Private Sub ButtonOKDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOKDisclaimer.Click
        Close()
    End Sub

End Class
