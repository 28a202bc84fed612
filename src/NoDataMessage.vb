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
        ' The main form stays disabled while this message shows; closing it re-enables it.
        Mainform.Enabled = False
    End Sub

    Private Sub NodataMessage_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Mainform.Enabled = True
    End Sub

End Class
