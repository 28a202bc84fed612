''' <summary>
''' Centres the About window on the screen when it loads and closes it when OK is clicked.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
    End Sub

    Private Sub ButtonOKAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOKAbout.Click
        Close()
    End Sub

End Class
