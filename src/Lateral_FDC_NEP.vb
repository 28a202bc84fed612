''' <summary>
''' Form that lists the six default classes, A to F, next to a flow duration curve panel and a
''' read-only table of values.
''' </summary>
Public Class Lateral_FDC_NEP

    Private Sub Lateral_FDC_NEP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Move the form to center of screen
        CenterToScreen()

        ' Repaint the whole form on every resize and skip the separate background erase, to reduce
        ' flicker.
        Me.ResizeRedraw = True
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        lateral_label.Visible = True
        lateral_label.Text = "Select environmental management class for your data by clicking the radio button. This highlights and selects corresponding environmental flow duration curve."


        ' Set number of maximum rows 

        DataGridView_classes.RowCount = 18

        ' Set the alignment of text in Data Grid View
        DataGridView_classes.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Replaces the designer's left alignment so numbers line up on the right.
        DataGridView_classes.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Set the default cell style of table
        DataGridView_classes.DefaultCellStyle.Font = New Font("tahoma", 7, FontStyle.Regular)

        ' Do not allow additional row in table
        DataGridView_classes.AllowUserToAddRows = False
        DataGridView_classes.AllowUserToDeleteRows = False
        DataGridView_classes.AllowUserToDeleteRows = False
        DataGridView_classes.AllowUserToOrderColumns = False
        DataGridView_classes.ReadOnly = True

        ' Your selection mode is completely different for data grid view. 
        DataGridView_classes.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        ' Don't allow users to select multiple cells
        DataGridView_classes.MultiSelect = False

        DataGridView_classes.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

        ' Sizing is locked and the grid has no scroll bars, so Fill mode keeps all columns within
        ' the fixed width.
        DataGridView_classes.AllowUserToResizeColumns = False
        DataGridView_classes.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView_classes.AllowUserToResizeRows = False
        DataGridView_classes.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

        ' Selection colours match normal cells, so a clicked cell shows no highlight in this
        ' display-only table.
        DataGridView_classes.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView_classes.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView_classes.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty


        ' Select none of the environmental classes 
        RadioButtonA.Checked = False
        RadioButtonB.Checked = False
        RadioButtonC.Checked = False
        RadioButtonD.Checked = False
        RadioButtonE.Checked = False
        RadioButtonF.Checked = False


    End Sub


End Class
