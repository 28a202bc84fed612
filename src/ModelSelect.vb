''' <summary>
''' Lets the user pick which model's text output to load, builds that file's path and hands it to
''' the main form's importer. On load, each model's radio button is enabled only when the main
''' form's matching flag is set. Closing this form or pressing Back closes the related result and
''' message forms and returns to the main form with its default status hint.
''' </summary>
Public Class ModelSelect
    ''' <summary>
    ''' Set only by ButtonOK_Click, so they keep the last chosen file until OK succeeds again.
    ''' </summary>
    Public textfilename, textfilepathsim As String

    Private Sub ModelSelect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        modifiedFlow.Close()
        Displayflow.Close()
        Lateral_FDC1.Close()
        NodataMessage.Close()
        Mainform.Show()
        Mainform.ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."
    End Sub
    Private Sub ModelSelect_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Center of the screen
        CenterToScreen()
        Me.ResizeRedraw = True
        NodataMessage.Close()

        If Mainform.SWAT = True Then
            RadioButtonSWAT.Enabled = True
        Else
            RadioButtonSWAT.Enabled = False
        End If

        If Mainform.WEAP = True Then
            RadioButtonWEAP.Enabled = True
        Else
            RadioButtonWEAP.Enabled = False
        End If
    End Sub

    Private Sub ButtonOK_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOK.Click
        If RadioButtonSWAT.Checked Then
            ' For a loadFilename of "A1", SWAT gives "SWAT_A1.txt".
            textfilename = "SWAT_" & (Mainform.loadFilename) & ".txt"
        ElseIf RadioButtonWEAP.Checked Then
            textfilename = "WEAP_" & (Mainform.loadFilename) & ".txt"
        Else : MsgBox("Please select a model to read data from", vbCritical, "SELECT MODEL")
            Exit Sub
        End If
        ' The base path is joined without a separator, so Mainform.path must already end with one.
        textfilepathsim = Mainform.path & "GangaDat\" & textfilename
        Mainform.Import_Data(textfilepathsim)
    End Sub

    Private Sub ButtonBack_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBack.Click
        Close()
        NodataMessage.Close()
        Displayflow.Close()
        Lateral_FDC1.Close()
        modifiedFlow.Close()
        Mainform.Show()
        ' Pressing Back also restores the map's default cursor, which the FormClosed handler does
        ' not do.
        Mainform.AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrMapDefault
        Mainform.ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."
    End Sub

End Class
