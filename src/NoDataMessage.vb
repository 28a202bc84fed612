Public Class NodataMessage

    Private Sub ButtonOKNodata_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOKNodata.Click
        Mainform.Show()
        Mainform.Enabled = True
        Close()
    End Sub
    Private Sub NodataMessage_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Center of the screen
        CenterToScreen()
        Me.ResizeRedraw = True
        ' The main form stays disabled while this message shows; its OK button re-enables it.
        Mainform.Enabled = False
    End Sub

End Class
