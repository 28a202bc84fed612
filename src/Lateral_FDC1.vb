' Builds, draws and tabulates environmental flow duration curves for six management classes, A to
' F. They come from a reference curve of 17 log10 flows held by Displayflow, or cover only classes
' A and B when Mainform.methodoption is 1. seventeen_Points extrapolates a tail for each class,
' and ChartValues then shifts the reference curve left by one more percentile per class;
' seventeenpoints1 instead scales the reference flows. PercentMAR, table_fill and the paint
' handlers all read these shared class arrays, so the arrays must be filled before the form
' paints. Checking a class highlights its curve and grid column, and Modified_Ts turns that column
' back into a flow series in month order for modifiedFlow.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.ComponentModel
Public Class Lateral_FDC1
    ''' <summary>
    ''' Screen positions of the 17 reference points, relative to the origin set by
    ''' TranslateTransform in PanelFDC_class_Paint. X is factorFdcClass times the index, and Y is
    ''' negative going upward, clamped between -chartHeightfdc and 0.
    ''' </summary>
    Public FDCPoints_natural(16) As PointF
    ''' <summary>
    ''' Class curve points, recomputed the same way on every panel paint and reused by
    ''' Chart_Highlight from the radio button handlers. Until the first paint they hold default
    ''' points.
    ''' </summary>
    Public FDCPoints_A(16) As PointF
    Public FDCPoints_B(16) As PointF
    Public FDCPoints_C(16) As PointF
    Public FDCPoints_D(16) As PointF
    Public FDCPoints_E(16) As PointF
    Public FDCPoints_F(16) As PointF

    ''' <summary>
    ''' Font for the curve letters, shared by the paint handler and Chart_Highlight so a highlighted
    ''' label matches the plain one.
    ''' </summary>
    Public fontlabel As Font = New Font("tahoma", 7, FontStyle.Regular)

    ''' <summary>
    ''' Plot geometry in pixels, set at the start of each panel paint from the panel size and read
    ''' by PanelFDC_class_MouseMove, so the tooltip uses the size from the latest paint.
    ''' </summary>
    Dim chartHeightfdc As Single
    Dim transformHeightfdc As Single
    Dim chartlengthfdc As Single
    ''' <summary>
    ''' Horizontal gap between neighbouring percentile points: the plot width split into 16 gaps for
    ''' 17 points.
    ''' </summary>
    Dim factorFdcClass As Single

    ''' <summary>
    ''' log10 flows of each class curve at the 17 percentiles, filled by ChartValues or, for A and
    ''' B, by seventeenpoints1. Index 0 lines up with Displayflow.seventeenPer(0).
    ''' </summary>
    Public SeventeenDis_A(16) As Single
    Public SeventeenDis_B(16) As Single
    Public SeventeenDis_C(16) As Single
    Public SeventeenDis_D(16) As Single
    Public SeventeenDis_E(16) As Single
    Public SeventeenDis_F(16) As Single


    ''' <summary>
    ''' Versions used when Displayflow.logcountlt0 is not zero. Reference points from index
    ''' logcountgt0 onward come from Displayflow.below0Array instead of seventeenDis, and a whole
    ''' class is set to -20 when too few points lie before that index.
    ''' </summary>
    Public SeventeenDis_A_lt0(16) As Single
    Public SeventeenDis_B_lt0(16) As Single
    Public SeventeenDis_C_lt0(16) As Single
    Public SeventeenDis_D_lt0(16) As Single
    Public SeventeenDis_E_lt0(16) As Single
    Public SeventeenDis_F_lt0(16) As Single

    ''' <summary>
    ''' Extrapolated tail points from seventeen_Points. Each class holds one more point than the
    ''' class before it, so A has one value and F six, and each array starts with a copy of the
    ''' previous class's values.
    ''' </summary>
    Public Seventeen_A As Single 'seventeen in log scale
    Public Seventeen_B(1) As Single
    Public Seventeen_C(2) As Single
    Public Seventeen_D(3) As Single
    Public Seventeen_E(4) As Single
    Public Seventeen_F(5) As Single

    ''' <summary>
    ''' The same tail points, worked from Displayflow.below0Array instead of seventeenDis.
    ''' </summary>
    Public Seventeen_A_lt0 As Single 'seventeen in log scale
    Public Seventeen_B_lt0(1) As Single
    Public Seventeen_C_lt0(2) As Single
    Public Seventeen_D_lt0(3) As Single
    Public Seventeen_E_lt0(4) As Single
    Public Seventeen_F_lt0(5) As Single


    ''' <summary>
    ''' Normal-scale flows, that is 10 raised to the log values. SeventeenNormal and
    ''' SeventeendisBInterNormal are filled only by seventeenpoints1; the class arrays are also
    ''' refilled by ConverttoNormalDischarges.
    ''' </summary>
    Public SeventeenNormal(16) As Single 'seventeen in normal scale
    Public SeventeendisANormal(16) As Single
    Public SeventeendisBInterNormal(16) As Single
    Public SeventeendisBNormal(16) As Single
    Public SeventeendisCNormal(16) As Single
    Public SeventeendisDNormal(16) As Single
    Public SeventeendisENormal(16) As Single
    Public SeventeendisFNormal(16) As Single
    Dim state As System.Drawing.Drawing2D.GraphicsState

    ''' <summary>
    ''' Modified_Seventeendis holds the selected grid column as read by Modified_Ts. The arrays
    ''' below are sized from Displayflow.dataFdcCount and Mainform.noMonths when the form is
    ''' constructed, so those counts must already be set by then, and later changes to them do not
    ''' resize the arrays.
    ''' </summary>
    Public Modified_Seventeendis(16) As Single
    Public Modified_Dis(Displayflow.dataFdcCount - 1) As Single
    Public Modified_max As Single
    Public Modified_min As Single
    Public modifiedDisrate(Displayflow.dataFdcCount - 1) As Single
    ''' <summary>
    ''' modifiedArranged holds the modified rates in calendar month order. modifiedPoints holds the
    ''' month index for each sorted FDC entry, as found by OriginalIndex.
    ''' </summary>
    Public modifiedArranged(Mainform.noMonths - 1) As Single
    Public modifiedPoints(Mainform.noMonths - 1) As Integer
    ''' <summary>
    ''' Month index under test in OriginalIndex. It is shared with checkprocedure through this field
    ''' because the Predicate passed to Array.Exists receives only the array element.
    ''' </summary>
    Public position As Integer
    Public savefilename As String

    ''' <summary>
    ''' Each class's curve area as a percentage of the reference area, rounded to one decimal by
    ''' PercentMAR and copied into the text boxes by the form's Paint handler.
    ''' </summary>
    Public percentMAR_A As Single
    Public percentMAR_B As Single
    Public percentMAR_C As Single
    Public percentMAR_D As Single
    Public percentMAR_E As Single
    Public percentMAR_F As Single

    ''' <summary>
    ''' Trapezoid areas from Curvearea, kept so PercentMAR can divide each class area by the
    ''' reference area.
    ''' </summary>
    Public CurveArea_Natural As Single
    Public CurveArea_A As Single
    Public CurveArea_B As Single
    Public CurveArea_C As Single
    Public CurveArea_D As Single
    Public CurveArea_E As Single
    Public CurveArea_F As Single

    ''' <summary>
    ''' Normal-scale copies of the _lt0 class curves, filled by ConverttoNormalDischarges; a -20 log
    ''' fill becomes 10 to the power -20.
    ''' </summary>
    Public SeventeendisANormal_lt0(16) As Single 'seventeen in normal scale
    Public SeventeendisBNormal_lt0(16) As Single
    Public SeventeendisCNormal_lt0(16) As Single
    Public SeventeendisDNormal_lt0(16) As Single
    Public SeventeendisENormal_lt0(16) As Single
    Public SeventeendisFNormal_lt0(16) As Single

    ''' <summary>
    ''' Closing this form also closes the modifiedFlow view and brings Displayflow back.
    ''' </summary>
    Private Sub Lateral_FDc_FormClosed1(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        modifiedFlow.Close()
        Displayflow.Show()

    End Sub
    ''' <summary>
    ''' Sets up the grid and the class controls. The grid gets 18 rows, while table_fill and the
    ''' save routines use rows 0 to 16.
    ''' </summary>
    Private Sub Lateral_FDc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()

        Me.ResizeRedraw = True
        ' With AllPaintingInWmPaint the background is not erased in a separate step, so the Clear
        ' at the start of Lateral_FDc_Paint does that work.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Panel_labely_FDC2.Visible = True
        lateral_label.Visible = True
        lateral_label.Text = "Select environmental management class for your data by clicking the radio button. This highlights and selects corresponding environmental flow duration curve."

        DataGridView_classes.RowCount = 18

        DataGridView_classes.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView_classes.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_classes.DefaultCellStyle.Font = New Font("tahoma", 7, FontStyle.Regular)
        DataGridView_classes.AllowUserToAddRows = False
        DataGridView_classes.AllowUserToDeleteRows = False
        DataGridView_classes.AllowUserToOrderColumns = False
        DataGridView_classes.ReadOnly = True
        DataGridView_classes.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        DataGridView_classes.MultiSelect = False
        DataGridView_classes.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridView_classes.AllowUserToResizeColumns = False
        DataGridView_classes.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView_classes.AllowUserToResizeRows = False
        DataGridView_classes.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        ' Selection colours are plain white and black, so clicking a cell shows no highlight; the
        ' radio button handlers set the only column colouring.
        DataGridView_classes.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView_classes.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView_classes.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty


        ' All classes start unchecked, so no curve is highlighted, and DisplayTS and SaveSelection
        ' refuse to run until a class is chosen.
        RadioButtonA.Checked = False
        RadioButtonB.Checked = False
        RadioButtonC.Checked = False
        RadioButtonD.Checked = False
        RadioButtonE.Checked = False
        RadioButtonF.Checked = False

        ' Method 1 has only classes A and B. The C to F controls are hidden, A and B are moved up
        ' and relabelled, and the grid is split into four equal columns for the percentile, REF, A
        ' and B.
        If Mainform.methodoption = 1 Then
            RadioButtonC.Visible = False
            RadioButtonD.Visible = False
            RadioButtonE.Visible = False
            RadioButtonF.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            TextBoxC.Visible = False
            TextBoxD.Visible = False
            TextBoxE.Visible = False
            TextBoxF.Visible = False

            RadioButtonA.Location = New System.Drawing.Point(15, 55)
            RadioButtonB.Location = New System.Drawing.Point(15, 88)
            Label1.Location = New System.Drawing.Point(185, 55)
            Label2.Location = New System.Drawing.Point(185, 88)
            TextBoxA.Location = New System.Drawing.Point(723, 55)
            TextBoxB.Location = New System.Drawing.Point(723, 88)
            RadioButtonA.Text = "A:  Minor Modifications"
            Label1.Text = "-Minor modification of instream and riparian habitat.  No major decrease in natural species abundance" & vbCrLf & " up to this level of modification"
            RadioButtonB.Text = "B:  Largely Modified"
            Label2.Text = "-The habitats and dynamics of the biota have been disturbed, but some basic ecosystem functions are" & vbCrLf & " intact.  Any flow modifications beyond this level are ecologically and socially unacceptable."

            DataGridView_classes.Columns(0).Width = DataGridView_classes.Width / 4
            DataGridView_classes.Columns(1).Width = DataGridView_classes.Width / 4
            DataGridView_classes.Columns(2).Width = DataGridView_classes.Width / 4
            DataGridView_classes.Columns(3).Width = DataGridView_classes.Width / 4

        End If

    End Sub
    ''' <summary>
    ''' Shows the percentile and flow under the cursor while the cursor is inside the plot. The
    ''' bounds match the paint geometry: the plot's top edge lies at transformHeightfdc minus
    ''' chartHeightfdc, which is 24 pixels, and its left edge sits at the 75 pixel translation.
    ''' </summary>
    Private Sub PanelFDC_class_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelFDC_class.MouseMove
        Dim MousePos As PointF
        Dim mouseX As Single
        Dim mouseY As Single
        Dim daypoints As Integer
        Dim point_y As Single
        MousePos = PanelFDC_class.PointToClient(MousePosition)
        mouseX = MousePos.X
        mouseY = MousePos.Y

        If (mouseX >= 75 And mouseX <= 75 + chartlengthfdc And mouseY >= 24 And mouseY <= 24 + chartHeightfdc) Then
            ' Rounds to the nearest percentile point. Example: with factorFdcClass 40, x 179 gives
            ' (179 - 75) / 40 = 2.6, so point 3. The result stays in 0 to 16 because x is inside
            ' the plot.
            daypoints = Math.Round((mouseX - 75) / factorFdcClass, 0, MidpointRounding.AwayFromZero)
            ' Height above the x axis as a fraction of the plot, times Displayflow.fdcclassrange,
            ' taken as a power of ten. Example: halfway up with fdcclassrange 4 gives 10 ^ 2 =
            ' 100.
            point_y = 10 ^ (((transformHeightfdc - mouseY) / (chartHeightfdc)) * Displayflow.fdcclassrange)
            Dim find_x As String = Displayflow.seventeenPer(daypoints)
            Dim find_y As String = modifiedFlow.numberFormat(point_y)
            ' Tooltip text is the percentile label, a comma, then the flow formatted by
            ' modifiedFlow.numberFormat.
            ToolTipLateralfdc.SetToolTip(PanelFDC_class, find_x & " , " & find_y)
        Else
            ToolTipLateralfdc.Hide(PanelFDC_class)
        End If
    End Sub
    ''' <summary>
    ''' Redraws the whole chart on each panel paint. Both branches follow the same steps: method 2
    ''' draws the reference and all six class curves, and method 1 draws only the reference, A and
    ''' B. Point positions are recomputed here, so Chart_Highlight and MouseMove work from the size
    ''' of the latest paint.
    ''' </summary>
    Private Sub PanelFDC_class_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelFDC_class.Paint
        If Mainform.methodoption = 2 Then
            e.Graphics.Clear(PanelFDC_class.BackColor)

            ' The plot leaves 24 pixels above it and 45 below, with Height - 45 as the x axis
            ' line. It leaves 75 pixels on the left and 31 on the right for labels.
            chartHeightfdc = PanelFDC_class.Height - 69
            transformHeightfdc = PanelFDC_class.Height - 45
            chartlengthfdc = PanelFDC_class.Width - 106
            factorFdcClass = chartlengthfdc / 16

            LabelFDCX2.Location = New Point(PanelFDC_class.Width / 2 - 20, PanelFDC_class.Height - 24)
            Panel_labely_FDC2.Location = New System.Drawing.Point(4, PanelFDC_class.Height / 2 - 47)

            ' A zero FDCMax stops the paint after the message. The panel has already been cleared,
            ' so it stays empty, and the message appears again on every repaint.
            If Displayflow.FDCMax = 0 Then
                MsgBox("FDC curve cannot be drawn since flow values are very small")
                Exit Sub
            End If

            ' Pixel height of one y grid interval, shared by the grid lines and the y axis labels.
            Dim yfactor As Single = chartHeightfdc / Displayflow.noIntervals_fdc

            ' Maps each log10 flow to a y offset. The value minus chartMin_fdc is scaled so that
            ' chartRange_FDC spans the plot height, then negated because screen y grows downward.
            ' Example: chartMin 0, range 3, height 300 and value 1.5 give -150, halfway up. Values
            ' outside the range are clamped to the top or bottom edge.
            For i As Integer = 0 To 16
                FDCPoints_natural(i).X = factorFdcClass * i
                FDCPoints_natural(i).Y = (Displayflow.seventeenDis(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_natural(i).Y < -chartHeightfdc Then FDCPoints_natural(i).Y = -chartHeightfdc
                If FDCPoints_natural(i).Y > 0 Then FDCPoints_natural(i).Y = 0
            Next

            ' Class curves use the same mapping on the SeventeenDis_ arrays, not on the _lt0
            ' arrays.
            For i As Integer = 0 To 16
                FDCPoints_A(i).X = factorFdcClass * i
                FDCPoints_A(i).Y = (SeventeenDis_A(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_A(i).Y < -chartHeightfdc Then FDCPoints_A(i).Y = -chartHeightfdc
                If FDCPoints_A(i).Y > 0 Then FDCPoints_A(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_B(i).X = factorFdcClass * i
                FDCPoints_B(i).Y = (SeventeenDis_B(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_B(i).Y < -chartHeightfdc Then FDCPoints_B(i).Y = -chartHeightfdc
                If FDCPoints_B(i).Y > 0 Then FDCPoints_B(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_C(i).X = factorFdcClass * i
                FDCPoints_C(i).Y = (SeventeenDis_C(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_C(i).Y < -chartHeightfdc Then FDCPoints_C(i).Y = -chartHeightfdc
                If FDCPoints_C(i).Y > 0 Then FDCPoints_C(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_D(i).X = factorFdcClass * i
                FDCPoints_D(i).Y = (SeventeenDis_D(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_D(i).Y < -chartHeightfdc Then FDCPoints_D(i).Y = -chartHeightfdc
                If FDCPoints_D(i).Y > 0 Then FDCPoints_D(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_E(i).X = factorFdcClass * i
                FDCPoints_E(i).Y = (SeventeenDis_E(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_E(i).Y < -chartHeightfdc Then FDCPoints_E(i).Y = -chartHeightfdc
                If FDCPoints_E(i).Y > 0 Then FDCPoints_E(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_F(i).X = factorFdcClass * i
                FDCPoints_F(i).Y = (SeventeenDis_F(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_F(i).Y < -chartHeightfdc Then FDCPoints_F(i).Y = -chartHeightfdc
                If FDCPoints_F(i).Y > 0 Then FDCPoints_F(i).Y = 0
            Next

            Dim Pen_natural As Pen = New Pen(Color.Teal, 1.5)
            Dim Pen_a As Pen = New Pen(Color.Blue, 1.5)
            Dim Pen_b As Pen = New Pen(Color.DarkBlue, 1.5)
            Dim Pen_c As Pen = New Pen(Color.Indigo, 1.5)
            Dim Pen_d As Pen = New Pen(Color.DarkViolet, 1.5)
            Dim Pen_e As Pen = New Pen(Color.Magenta, 1.5)
            Dim Pen_f As Pen = New Pen(Color.Crimson, 1.5)


            ' Moves the origin to the bottom-left corner of the plot, so every coordinate below is
            ' relative to it and upward is negative y.
            e.Graphics.TranslateTransform(75, transformHeightfdc)

            Dim pen_fdc1 As Pen = New Pen(Color.Silver, 0.1)
            pen_fdc1.DashStyle = Drawing2D.DashStyle.Dot

            ' Dotted grid lines, one per y interval and one per percentile, drawn before the
            ' curves so the curves sit on top.
            For i As Integer = 1 To Displayflow.noIntervals_fdc
                e.Graphics.DrawLine(pen_fdc1, 0, -yfactor * i, chartlengthfdc, -yfactor * i)
            Next

            For i As Integer = 1 To 16  ''The X-axis values
                e.Graphics.DrawLine(pen_fdc1, factorFdcClass * i, 0, factorFdcClass * i, -chartHeightfdc)
            Next

            Displayflow.Draw_axis(0, 0, chartlengthfdc, chartlengthfdc, 0, -chartHeightfdc, 0, -chartHeightfdc, e) ''To draw an axis

            ' DrawCurve with tension 0 joins the 17 points with straight segments.
            e.Graphics.DrawCurve(Pen_natural, FDCPoints_natural, 0)
            e.Graphics.DrawCurve(Pen_a, FDCPoints_A, 0)
            e.Graphics.DrawCurve(Pen_b, FDCPoints_B, 0)
            e.Graphics.DrawCurve(Pen_c, FDCPoints_C, 0)
            e.Graphics.DrawCurve(Pen_d, FDCPoints_D, 0)
            e.Graphics.DrawCurve(Pen_e, FDCPoints_E, 0)
            e.Graphics.DrawCurve(Pen_f, FDCPoints_F, 0)

            ' Each letter sits 5 pixels up and left of its curve's second point, so the letters
            ' follow their curves as they move.
            e.Graphics.DrawString("REF", fontlabel, Brushes.Teal, FDCPoints_natural(1).X - 5, FDCPoints_natural(1).Y - 5)
            e.Graphics.DrawString("A", fontlabel, Brushes.Blue, FDCPoints_A(1).X - 5, FDCPoints_A(1).Y - 5)
            e.Graphics.DrawString("B", fontlabel, Brushes.DarkBlue, FDCPoints_B(1).X - 5, FDCPoints_B(1).Y - 5)
            e.Graphics.DrawString("C", fontlabel, Brushes.Indigo, FDCPoints_C(1).X - 5, FDCPoints_C(1).Y - 5)
            e.Graphics.DrawString("D", fontlabel, Brushes.DarkViolet, FDCPoints_D(1).X - 5, FDCPoints_D(1).Y - 5)
            e.Graphics.DrawString("E", fontlabel, Brushes.Magenta, FDCPoints_E(1).X - 5, FDCPoints_E(1).Y - 5)
            e.Graphics.DrawString("F", fontlabel, Brushes.Crimson, FDCPoints_F(1).X - 5, FDCPoints_F(1).Y - 5)


            ''----------------------------------------------------------------------------------
            Dim fontFDC As Font = New Font("tahoma", 7, FontStyle.Regular)
            Dim Txt_formatFDC As StringFormat = New StringFormat
            Dim PenFDC As Pen = New Pen(Color.Gray, 0.5)
            Dim find_FDCY As Single

            Txt_formatFDC.Alignment = StringAlignment.Far
            Txt_formatFDC.LineAlignment = StringAlignment.Near

            ' Y axis labels at each interval. The log value at interval i is chartMin_fdc plus i
            ' times chartRange_FDC / noIntervals_fdc, shown as 10 to that power. Example:
            ' chartMin_fdc -1, chartRange_FDC 3 and 3 intervals give 0.1, 1, 10 and 100 before
            ' formatting.
            For i As Integer = 0 To Displayflow.noIntervals_fdc
                ' Right-aligned 45 pixel box ending 10 pixels left of the axis, raised 3 pixels to
                ' sit on its tick.
                Dim line_rectanglefdc1 As Rectangle = New Rectangle(-55, (-i * yfactor) - 3, 45, 10)
                find_FDCY = 10 ^ (Displayflow.chartRange_FDC / Displayflow.noIntervals_fdc * i + Displayflow.chartMin_fdc)
                Dim strXfdc As String


                ' Two decimals only when chartMax_fdc is below 1. A chartMax_fdc of exactly 1
                ' falls to Else, and both later branches give whole numbers.
                If Displayflow.chartMax_fdc < 1 Then
                    strXfdc = find_FDCY.ToString("f2")
                ElseIf Displayflow.chartMax_fdc > 1 And Displayflow.chartMax_fdc <= 10 Then
                    strXfdc = find_FDCY.ToString("f0")
                Else
                    strXfdc = find_FDCY.ToString("f0")
                End If

                e.Graphics.DrawString(strXfdc, fontFDC, Brushes.Black, line_rectanglefdc1, Txt_formatFDC)
                e.Graphics.DrawLine(PenFDC, -2, (-yfactor * i), 0.0F, (-yfactor * i))

            Next

            Dim drawFormat_FDC2 As StringFormat = New StringFormat
            Dim line_style2 As Font = New Font("tahoma", 7, FontStyle.Regular)
            drawFormat_FDC2.Alignment = StringAlignment.Near
            drawFormat_FDC2.LineAlignment = StringAlignment.Center
            Dim strX2 As String

            ' X axis labels come from Displayflow.seventeenPer, one per point, each with a 2 pixel
            ' tick below the axis.
            For i As Integer = 0 To 16
                Dim line_rectangle2 As Rectangle = New Rectangle((i * factorFdcClass) - 7, 5, 40, 10)
                strX2 = Displayflow.seventeenPer(i)
                e.Graphics.DrawString(strX2, line_style2, Brushes.Black, line_rectangle2, drawFormat_FDC2)
                e.Graphics.DrawLine(PenFDC, i * factorFdcClass, 0, i * factorFdcClass, 2)

            Next


            ''-------------------------------------------------------------------------------
            If RadioButtonA.Checked = True Then
                ' A repaint wipes any earlier highlight, so the checked class is drawn again here
                ' to keep it highlighted after resizes and redraws.
                Chart_Highlight(Color.Blue, 2.5, FDCPoints_A, "A", Brushes.Black)
            ElseIf RadioButtonB.Checked = True Then
                Chart_Highlight(Color.DarkBlue, 2.5, FDCPoints_B, "B", Brushes.Black)
            ElseIf RadioButtonC.Checked = True Then
                Chart_Highlight(Color.Indigo, 2.5, FDCPoints_C, "C", Brushes.Black)
            ElseIf RadioButtonD.Checked = True Then
                Chart_Highlight(Color.DarkViolet, 2.5, FDCPoints_D, "D", Brushes.Black)
            ElseIf RadioButtonE.Checked = True Then
                Chart_Highlight(Color.Magenta, 2.5, FDCPoints_E, "E", Brushes.Black)
            ElseIf RadioButtonF.Checked = True Then
                Chart_Highlight(Color.Crimson, 2.5, FDCPoints_F, "F", Brushes.Black)

            End If

        ElseIf Mainform.methodoption = 1 Then

            ' Same drawing steps as the method 2 branch, limited to the reference, A and B curves.
            e.Graphics.Clear(PanelFDC_class.BackColor)

            chartHeightfdc = PanelFDC_class.Height - 69
            transformHeightfdc = PanelFDC_class.Height - 45
            chartlengthfdc = PanelFDC_class.Width - 106
            factorFdcClass = chartlengthfdc / 16

            LabelFDCX2.Location = New Point(PanelFDC_class.Width / 2 - 20, PanelFDC_class.Height - 24)
            Panel_labely_FDC2.Location = New System.Drawing.Point(4, PanelFDC_class.Height / 2 - 47)

            If Displayflow.FDCMax = 0 Then
                MsgBox("FDC curve cannot be drawn since flow values are very small")
                Exit Sub
            End If

            Dim yfactor As Single = chartHeightfdc / Displayflow.noIntervals_fdc

            For i As Integer = 0 To 16
                FDCPoints_natural(i).X = factorFdcClass * i
                FDCPoints_natural(i).Y = (Displayflow.seventeenDis(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_natural(i).Y < -chartHeightfdc Then FDCPoints_natural(i).Y = -chartHeightfdc
                If FDCPoints_natural(i).Y > 0 Then FDCPoints_natural(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_A(i).X = factorFdcClass * i
                FDCPoints_A(i).Y = (SeventeenDis_A(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_A(i).Y < -chartHeightfdc Then FDCPoints_A(i).Y = -chartHeightfdc
                If FDCPoints_A(i).Y > 0 Then FDCPoints_A(i).Y = 0
            Next

            For i As Integer = 0 To 16
                FDCPoints_B(i).X = factorFdcClass * i
                FDCPoints_B(i).Y = (SeventeenDis_B(i) - Displayflow.chartMin_fdc) * (-chartHeightfdc / Displayflow.chartRange_FDC)
                If FDCPoints_B(i).Y < -chartHeightfdc Then FDCPoints_B(i).Y = -chartHeightfdc
                If FDCPoints_B(i).Y > 0 Then FDCPoints_B(i).Y = 0
            Next


            Dim Pen_natural As Pen = New Pen(Color.Teal, 1.5)
            Dim Pen_a As Pen = New Pen(Color.Blue, 1.5)
            Dim Pen_b As Pen = New Pen(Color.DarkBlue, 1.5)
            Dim Pen_c As Pen = New Pen(Color.Indigo, 1.5)
            Dim Pen_d As Pen = New Pen(Color.DarkViolet, 1.5)
            Dim Pen_e As Pen = New Pen(Color.Magenta, 1.5)
            Dim Pen_f As Pen = New Pen(Color.Crimson, 1.5)


            e.Graphics.TranslateTransform(75, transformHeightfdc)

            Dim pen_fdc1 As Pen = New Pen(Color.Silver, 0.1)
            pen_fdc1.DashStyle = Drawing2D.DashStyle.Dot

            For i As Integer = 1 To Displayflow.noIntervals_fdc
                e.Graphics.DrawLine(pen_fdc1, 0, -yfactor * i, chartlengthfdc, -yfactor * i)
            Next

            For i As Integer = 1 To 16  ''The X-axis values
                e.Graphics.DrawLine(pen_fdc1, factorFdcClass * i, 0, factorFdcClass * i, -chartHeightfdc)
            Next

            Displayflow.Draw_axis(0, 0, chartlengthfdc, chartlengthfdc, 0, -chartHeightfdc, 0, -chartHeightfdc, e) ''To draw an axis

            e.Graphics.DrawCurve(Pen_natural, FDCPoints_natural, 0)
            e.Graphics.DrawCurve(Pen_a, FDCPoints_A, 0)
            e.Graphics.DrawCurve(Pen_b, FDCPoints_B, 0)

            e.Graphics.DrawString("REF", fontlabel, Brushes.Teal, FDCPoints_natural(1).X - 5, FDCPoints_natural(1).Y - 5)
            e.Graphics.DrawString("A", fontlabel, Brushes.Blue, FDCPoints_A(1).X - 5, FDCPoints_A(1).Y - 5)
            e.Graphics.DrawString("B", fontlabel, Brushes.DarkBlue, FDCPoints_B(1).X - 5, FDCPoints_B(1).Y - 5)

            ''----------------------------------------------------------------------------------
            Dim fontFDC As Font = New Font("tahoma", 7, FontStyle.Regular)
            Dim Txt_formatFDC As StringFormat = New StringFormat
            Dim PenFDC As Pen = New Pen(Color.Gray, 0.5)
            Dim find_FDCY As Single

            Txt_formatFDC.Alignment = StringAlignment.Far
            Txt_formatFDC.LineAlignment = StringAlignment.Near

            For i As Integer = 0 To Displayflow.noIntervals_fdc
                Dim line_rectanglefdc1 As Rectangle = New Rectangle(-55, (-i * yfactor) - 3, 45, 10)
                find_FDCY = 10 ^ (Displayflow.chartRange_FDC / Displayflow.noIntervals_fdc * i + Displayflow.chartMin_fdc)
                Dim strXfdc As String


                If Displayflow.chartMax_fdc < 1 Then
                    strXfdc = find_FDCY.ToString("f2")
                ElseIf Displayflow.chartMax_fdc > 1 And Displayflow.chartMax_fdc <= 10 Then
                    strXfdc = find_FDCY.ToString("f0")
                Else
                    strXfdc = find_FDCY.ToString("f0")
                End If

                e.Graphics.DrawString(strXfdc, fontFDC, Brushes.Black, line_rectanglefdc1, Txt_formatFDC)
                e.Graphics.DrawLine(PenFDC, -2, (-yfactor * i), 0.0F, (-yfactor * i))

            Next

            Dim drawFormat_FDC2 As StringFormat = New StringFormat
            Dim line_style2 As Font = New Font("tahoma", 7, FontStyle.Regular)
            drawFormat_FDC2.Alignment = StringAlignment.Near
            drawFormat_FDC2.LineAlignment = StringAlignment.Center
            Dim strX2 As String

            For i As Integer = 0 To 16
                Dim line_rectangle2 As Rectangle = New Rectangle((i * factorFdcClass) - 7, 5, 40, 10)
                strX2 = Displayflow.seventeenPer(i)
                e.Graphics.DrawString(strX2, line_style2, Brushes.Black, line_rectangle2, drawFormat_FDC2)
                e.Graphics.DrawLine(PenFDC, i * factorFdcClass, 0, i * factorFdcClass, 2)

            Next


            ''-------------------------------------------------------------------------------
            If RadioButtonA.Checked = True Then
                Chart_Highlight(Color.Blue, 2.5, FDCPoints_A, "A", Brushes.Black)
            ElseIf RadioButtonB.Checked = True Then
                Chart_Highlight(Color.DarkBlue, 2.5, FDCPoints_B, "B", Brushes.Black)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds each class curve by sliding the reference curve left. Class A takes reference points
    ''' 1 to 16 as its points 0 to 15, B takes points 2 to 16, and so on to F, which starts at point
    ''' 6. The freed places at the end take that class's tail from seventeen_Points, which must run
    ''' first. Example: SeventeenDis_C is seventeenDis(3) to seventeenDis(16), then Seventeen_C(0)
    ''' to Seventeen_C(2).
    ''' </summary>
    Public Sub ChartValues()
        '''''''''''''''' Values of each flow '''''''''''''''''''''
        For i As Integer = 0 To 15
            SeventeenDis_A(i) = Displayflow.seventeenDis(i + 1)
        Next
        SeventeenDis_A(16) = Seventeen_A

        For i As Integer = 0 To 14
            SeventeenDis_B(i) = Displayflow.seventeenDis(i + 2)
        Next
        For i As Integer = 0 To 1
            SeventeenDis_B(i + 15) = Seventeen_B(i)
        Next

        For i As Integer = 0 To 13
            SeventeenDis_C(i) = Displayflow.seventeenDis(i + 3)
        Next
        For i As Integer = 0 To 2
            SeventeenDis_C(i + 14) = Seventeen_C(i)
        Next

        For i As Integer = 0 To 12
            SeventeenDis_D(i) = Displayflow.seventeenDis(i + 4)
        Next
        For i As Integer = 0 To 3
            SeventeenDis_D(i + 13) = Seventeen_D(i)
        Next

        For i As Integer = 0 To 11
            SeventeenDis_E(i) = Displayflow.seventeenDis(i + 5)
        Next
        For i As Integer = 0 To 4
            SeventeenDis_E(i + 12) = Seventeen_E(i)
        Next

        For i As Integer = 0 To 10
            SeventeenDis_F(i) = Displayflow.seventeenDis(i + 6)
        Next
        For i As Integer = 0 To 5
            SeventeenDis_F(i + 11) = Seventeen_F(i)
        Next

        ' When values below zero are present, a reference point at index logcountgt0 or later is
        ' read from below0Array instead of seventeenDis, matching the REF column that table_fill
        ' writes.
        If Displayflow.logcountlt0 <> 0 Then
            ' Example: logcountgt0 10 gives SeventeenDis_A_lt0(0 to 8) = seventeenDis(1 to 9) and
            ' (9 to 15) = below0Array(10 to 16). If logcountgt0 is below 2, the whole class is
            ' -20, which the table shows as 0.000.
            If Displayflow.logcountgt0 - 2 >= 0 Then
                For i As Integer = 0 To Displayflow.logcountgt0 - 2
                    SeventeenDis_A_lt0(i) = Displayflow.seventeenDis(i + 1)
                Next
                For i As Integer = Displayflow.logcountgt0 - 1 To 15
                    SeventeenDis_A_lt0(i) = Displayflow.below0Array(i + 1)
                Next
                SeventeenDis_A_lt0(16) = Seventeen_A_lt0
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_A_lt0(i) = -20
                Next
            End If

            ' Class B shifts by two, so its split moves one index earlier and needs logcountgt0 of
            ' at least 3. C to F follow the same pattern with thresholds of 4 to 7.
            If Displayflow.logcountgt0 - 3 >= 0 Then
                For i As Integer = 0 To Displayflow.logcountgt0 - 3
                    SeventeenDis_B_lt0(i) = Displayflow.seventeenDis(i + 2)
                Next
                For i As Integer = Displayflow.logcountgt0 - 2 To 14
                    SeventeenDis_B_lt0(i) = Displayflow.below0Array(i + 2)
                Next
                For i As Integer = 0 To 1
                    SeventeenDis_B_lt0(i + 15) = Seventeen_B_lt0(i)
                Next
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_B_lt0(i) = -20
                Next
            End If

            If Displayflow.logcountgt0 - 4 >= 0 Then
                For i As Integer = 0 To Displayflow.logcountgt0 - 4
                    SeventeenDis_C_lt0(i) = Displayflow.seventeenDis(i + 3)
                Next
                For i As Integer = Displayflow.logcountgt0 - 3 To 13
                    SeventeenDis_C_lt0(i) = Displayflow.below0Array(i + 3)
                Next
                For i As Integer = 0 To 2
                    SeventeenDis_C_lt0(i + 14) = Seventeen_C_lt0(i)
                Next
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_C_lt0(i) = -20
                Next
            End If

            If Displayflow.logcountgt0 - 5 >= 0 Then

                For i As Integer = 0 To Displayflow.logcountgt0 - 5
                    SeventeenDis_D_lt0(i) = Displayflow.seventeenDis(i + 4)
                Next
                For i As Integer = Displayflow.logcountgt0 - 4 To 12
                    SeventeenDis_D_lt0(i) = Displayflow.below0Array(i + 4)
                Next

                For i As Integer = 0 To 3
                    SeventeenDis_D_lt0(i + 13) = Seventeen_D_lt0(i)
                Next
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_D_lt0(i) = -20
                Next
            End If

            If Displayflow.logcountgt0 - 6 >= 0 Then
                For i As Integer = 0 To Displayflow.logcountgt0 - 6
                    SeventeenDis_E_lt0(i) = Displayflow.seventeenDis(i + 5)
                Next
                For i As Integer = Displayflow.logcountgt0 - 5 To 11
                    SeventeenDis_E_lt0(i) = Displayflow.below0Array(i + 5)
                Next

                For i As Integer = 0 To 4
                    SeventeenDis_E_lt0(i + 12) = Seventeen_E_lt0(i)
                Next
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_E_lt0(i) = -20
                Next
            End If

            ' F shifts by six. With logcountgt0 7, index 0 comes from seventeenDis(6) and indices
            ' 1 to 10 from below0Array(7 to 16).
            If Displayflow.logcountgt0 - 7 >= 0 Then
                For i As Integer = 0 To Displayflow.logcountgt0 - 7
                    SeventeenDis_F_lt0(i) = Displayflow.seventeenDis(i + 6)
                Next
                For i As Integer = Displayflow.logcountgt0 - 6 To 10
                    SeventeenDis_F_lt0(i) = Displayflow.below0Array(i + 6)
                Next
                For i As Integer = 0 To 5
                    SeventeenDis_F_lt0(i + 11) = Seventeen_F_lt0(i)
                Next
            Else
                For i As Integer = 0 To 16
                    SeventeenDis_F_lt0(i) = -20
                Next
            End If


        End If

    End Sub
    ''' <summary>
    ''' Extends the reference curve past its last point by repeating its final step in log space,
    ''' adding one point per class, then calls ChartValues to place the tails. Example:
    ''' seventeenDis(15) 1.2 and (16) 1.0 give Seventeen_A 0.8. B then adds 0.6, C 0.4, D 0.2, E 0.0
    ''' and F -0.2, and each class also copies the values of the class before it.
    ''' </summary>
    Public Sub seventeen_Points()
        Seventeen_A = yfind(Displayflow.seventeenDis(15), Displayflow.seventeenDis(16))
        Seventeen_B(0) = Seventeen_A ''Seventeen_A and Seventeen_B(0) points are same
        Seventeen_B(1) = yfind(Displayflow.seventeenDis(16), Seventeen_A)

        Seventeen_C(0) = Seventeen_B(0)
        Seventeen_C(1) = Seventeen_B(1)
        Seventeen_C(2) = yfind(Seventeen_B(0), Seventeen_B(1))

        Seventeen_D(0) = Seventeen_C(0)
        Seventeen_D(1) = Seventeen_C(1)
        Seventeen_D(2) = Seventeen_C(2)
        Seventeen_D(3) = yfind(Seventeen_C(1), Seventeen_C(2))

        Seventeen_E(0) = Seventeen_D(0)
        Seventeen_E(1) = Seventeen_D(1)
        Seventeen_E(2) = Seventeen_D(2)
        Seventeen_E(3) = Seventeen_D(3)
        Seventeen_E(4) = yfind(Seventeen_D(2), Seventeen_D(3))

        Seventeen_F(0) = Seventeen_E(0)
        Seventeen_F(1) = Seventeen_E(1)
        Seventeen_F(2) = Seventeen_E(2)
        Seventeen_F(3) = Seventeen_E(3)
        Seventeen_F(4) = Seventeen_E(4)
        Seventeen_F(5) = yfind(Seventeen_E(3), Seventeen_E(4))

        ' The same chain runs on below0Array only when values below zero are present; otherwise
        ' the _lt0 tails keep whatever they held before.
        If (Displayflow.logcountlt0 <> 0) Then

            Seventeen_A_lt0 = yfind(Displayflow.below0Array(15), Displayflow.below0Array(16))
            Seventeen_B_lt0(0) = Seventeen_A_lt0 ''Seventeen_A and Seventeen_B(0) points are same
            Seventeen_B_lt0(1) = yfind(Displayflow.below0Array(16), Seventeen_A_lt0)

            Seventeen_C_lt0(0) = Seventeen_B_lt0(0)
            Seventeen_C_lt0(1) = Seventeen_B_lt0(1)
            Seventeen_C_lt0(2) = yfind(Seventeen_B_lt0(0), Seventeen_B_lt0(1))

            Seventeen_D_lt0(0) = Seventeen_C_lt0(0)
            Seventeen_D_lt0(1) = Seventeen_C_lt0(1)
            Seventeen_D_lt0(2) = Seventeen_C_lt0(2)
            Seventeen_D_lt0(3) = yfind(Seventeen_C_lt0(1), Seventeen_C_lt0(2))

            Seventeen_E_lt0(0) = Seventeen_D_lt0(0)
            Seventeen_E_lt0(1) = Seventeen_D_lt0(1)
            Seventeen_E_lt0(2) = Seventeen_D_lt0(2)
            Seventeen_E_lt0(3) = Seventeen_D_lt0(3)
            Seventeen_E_lt0(4) = yfind(Seventeen_D_lt0(2), Seventeen_D_lt0(3))

            Seventeen_F_lt0(0) = Seventeen_E_lt0(0)
            Seventeen_F_lt0(1) = Seventeen_E_lt0(1)
            Seventeen_F_lt0(2) = Seventeen_E_lt0(2)
            Seventeen_F_lt0(3) = Seventeen_E_lt0(3)
            Seventeen_F_lt0(4) = Seventeen_E_lt0(4)
            Seventeen_F_lt0(5) = yfind(Seventeen_E_lt0(3), Seventeen_E_lt0(4))
        End If
        ' Comes last because ChartValues copies the tails computed above.
        ChartValues()

    End Sub

    ''' <summary>
    ''' Builds curves A and B by scaling rather than shifting. A is 70 percent of each reference
    ''' flow. B is 20 percent, but never below a floor set by the last reference flow. Both are
    ''' stored back as log10 in SeventeenDis_A and SeventeenDis_B, replacing any values ChartValues
    ''' put there.
    ''' </summary>
    Public Sub seventeenpoints1()
        For i As Integer = 0 To 16
            SeventeenNormal(i) = 10 ^ Displayflow.seventeenDis(i)
            SeventeendisANormal(i) = 0.7 * SeventeenNormal(i)
            SeventeenDis_A(i) = Math.Log10(SeventeendisANormal(i))
        Next

        Dim xdisC2 As Single
        xdisC2 = SeventeenNormal(16)

        Dim multipli_factor As Single

        ' The floor factor falls as the last reference flow rises: 0.25 from 10 up, 0.3 from 5,
        ' 0.5 from 1 and 0.7 below 1. Example: a last flow of 8 gives a floor of 2.4, so a
        ' reference flow of 10 gives B = 2.4 rather than 2, while a reference flow of 50 gives 10.
        If (xdisC2) >= 10 Then
            multipli_factor = 0.25
        ElseIf xdisC2 >= 5 Then
            multipli_factor = 0.3
        ElseIf xdisC2 >= 1 Then
            multipli_factor = 0.5
        ElseIf 1 > xdisC2 Then
            multipli_factor = 0.7
        End If

        For i As Integer = 0 To 16
            SeventeendisBInterNormal(i) = 0.2 * SeventeenNormal(i)
        Next

        Dim minimumDis As Single = xdisC2 * multipli_factor

        For i As Integer = 0 To 16
            SeventeendisBNormal(i) = SeventeendisBInterNormal(i)
            If SeventeendisBNormal(i) < minimumDis Then SeventeendisBNormal(i) = minimumDis
            SeventeenDis_B(i) = Math.Log10(SeventeendisBNormal(i))
        Next


    End Sub
    ''' <summary>
    ''' Redraws one curve over the panel through a Graphics from CreateGraphics, using the same
    ''' origin as the paint handler. The first pass, a 2.5 pixel pen in the form's BackColor, wipes
    ''' an earlier highlight, so a second pass at 1.5 pixels makes the curve look normal again when
    ''' its class is unchecked. Nothing here is kept: the next panel paint replaces it and
    ''' highlights only the checked class.
    ''' </summary>
    Public Sub Chart_Highlight(ByVal pen_color As Color, ByVal pen_width As Single, ByVal points() As PointF, ByVal label As String, ByVal brush1 As Brush)
        Dim hightlight_Pen As New Pen(BackColor, 2.5)
        Dim g As System.Drawing.Graphics
        Dim pen As New Pen(pen_color, pen_width)
        Dim transformHeightHighlight As Single
        Dim labelx As Single
        Dim labely As Single

        g = PanelFDC_class.CreateGraphics()
        transformHeightHighlight = PanelFDC_class.Height - 45
        labelx = points(1).X - 5
        labely = points(1).Y - 5

        g.TranslateTransform(75, transformHeightHighlight)

        g.DrawCurve(hightlight_Pen, points, 0)
        g.DrawCurve(pen, points, 0)
        g.DrawString(label, fontlabel, brush1, labelx, labely)

        g.Save()
        g.Dispose()
    End Sub


    Public Function Endpoints(ByVal Startpoint As Single, ByVal Endpoint As Single, ByVal endpoint1 As Single) As Single

        Dim inter As Single
        inter = (Startpoint - Endpoint) / 0.9000000000000057 * 0.0899999999999892
        Endpoints = -inter + endpoint1

    End Function
    ''' <summary>
    ''' Extrapolates one more equal step: returns yA99 minus the drop from yA95 to yA99, which is
    ''' twice yA99 minus yA95. Example: 1.2 and 1.0 give 0.8.
    ''' </summary>
    Public Function yfind(ByVal yA95 As Single, ByVal yA99 As Single)
        yfind = yA99 - (yA95 - yA99)
    End Function

    Private Sub Lateral_FDc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Displayflow.Show()
    End Sub
    ''' <summary>
    ''' Writes the y axis title vertically. With Append order, the text is rotated 270 degrees first
    ''' and then moved 5 right and 100 down, so it reads from bottom to top starting 100 pixels
    ''' down.
    ''' </summary>
    Private Sub Panel_labely_FDC2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_labely_FDC2.Paint

        Dim labelfontFDC As Font = New Font("tahoma", 7, FontStyle.Regular)
        e.Graphics.RotateTransform(270, Drawing2D.MatrixOrder.Append)
        e.Graphics.TranslateTransform(5, 100, MatrixOrder.Append)
        e.Graphics.DrawString("Monthly Flow (MCM)", labelfontFDC, Brushes.Black, 0, 0)
    End Sub
    ''' <summary>
    ''' Writes the 17 grid rows: column 0 holds the percentile labels, column 1 the reference, then
    ''' one column per class, each converted from log10 by Tablefill_procedure. Method 2 fills
    ''' columns 1 to 7, and when values below zero are present it takes the classes from the _lt0
    ''' arrays. Method 1 fills only columns 1 to 3.
    ''' </summary>
    Public Sub table_fill()

        If Mainform.methodoption = 2 Then

            For i As Integer = 1 To 7

                If Displayflow.logcountlt0 = 0 Then
                    If i = 1 Then 'to fill the Reference column
                        Tablefill_procedure(0, 16, 1, Displayflow.seventeenDis)
                    ElseIf i = 2 Then
                        Tablefill_procedure(0, 16, 2, SeventeenDis_A)
                    ElseIf i = 3 Then
                        Tablefill_procedure(0, 16, 3, SeventeenDis_B)
                    ElseIf i = 4 Then
                        Tablefill_procedure(0, 16, 4, SeventeenDis_C)
                    ElseIf i = 5 Then
                        Tablefill_procedure(0, 16, 5, SeventeenDis_D)
                    ElseIf i = 6 Then
                        Tablefill_procedure(0, 16, 6, SeventeenDis_E)
                    ElseIf i = 7 Then
                        Tablefill_procedure(0, 16, 7, SeventeenDis_F)
                    End If
                    '------------------------------------------------------------------------------------
                Else
                    ' The reference splits at logcountgt0: rows 0 to logcountgt0 - 1 come from
                    ' seventeenDis and the rest from below0Array, so logcountgt0 10 gives rows 0
                    ' to 9 and 10 to 16. With logcountgt0 0, the first call writes nothing.
                    If i = 1 Then 'to fill the  REF choosing different array: above0array and below0array
                        Tablefill_procedure(0, Displayflow.logcountgt0 - 1, 1, Displayflow.seventeenDis)
                        Tablefill_procedure(Displayflow.logcountgt0, 16, 1, Displayflow.below0Array)
                    ElseIf i = 2 Then
                        Tablefill_procedure(0, 16, 2, SeventeenDis_A_lt0)
                    ElseIf i = 3 Then
                        Tablefill_procedure(0, 16, 3, SeventeenDis_B_lt0)
                    ElseIf i = 4 Then
                        Tablefill_procedure(0, 16, 4, SeventeenDis_C_lt0)
                    ElseIf i = 5 Then
                        Tablefill_procedure(0, 16, 5, SeventeenDis_D_lt0)
                    ElseIf i = 6 Then
                        Tablefill_procedure(0, 16, 6, SeventeenDis_E_lt0)
                    ElseIf i = 7 Then
                        Tablefill_procedure(0, 16, 7, SeventeenDis_F_lt0)
                    End If
                End If

            Next

            For i As Integer = 0 To 16
                DataGridView_classes.Rows(i).Cells(0).Value = Displayflow.seventeenPer(i)
            Next
        ElseIf Mainform.methodoption = 1 Then

            For i As Integer = 1 To 3

                If i = 1 Then 'to fill the Reference column
                    Tablefill_procedure(0, 16, 1, Displayflow.seventeenDis)
                ElseIf i = 2 Then
                    Tablefill_procedure(0, 16, 2, SeventeenDis_A)
                ElseIf i = 3 Then
                    Tablefill_procedure(0, 16, 3, SeventeenDis_B)

                End If

            Next

            For i As Integer = 0 To 16
                DataGridView_classes.Rows(i).Cells(0).Value = Displayflow.seventeenPer(i)
            Next

        End If


    End Sub

    ''' <summary>
    ''' Writes 10 to the power of each log value into rows start to n of column colno, using fewer
    ''' decimals as the flow grows: three below 1, two below 10, one below 100 and none from 100 up.
    ''' Example: log 1.5 is 31.62..., shown as 31.6. The grid therefore holds rounded text, and
    ''' Modified_Ts and the save routines read that text back.
    ''' </summary>
    Public Sub Tablefill_procedure(ByVal start As Integer, ByVal n As Integer, ByVal colno As Integer, ByVal dischargeArray() As Single)

        For i As Integer = start To n
            If (10 ^ dischargeArray(i)) >= 0 And (10 ^ dischargeArray(i)) < 1 Then
                DataGridView_classes.Rows(i).Cells(colno).Value = (10 ^ dischargeArray(i)).ToString("f3")
            ElseIf (10 ^ dischargeArray(i)) >= 1 And (10 ^ dischargeArray(i)) < 10 Then
                DataGridView_classes.Rows(i).Cells(colno).Value = (10 ^ dischargeArray(i)).ToString("f2")
            ElseIf (10 ^ dischargeArray(i)) >= 10 And (10 ^ dischargeArray(i)) < 100 Then
                DataGridView_classes.Rows(i).Cells(colno).Value = (10 ^ dischargeArray(i)).ToString("f1")
            ElseIf (10 ^ dischargeArray(i)) >= 100 Then
                DataGridView_classes.Rows(i).Cells(colno).Value = (10 ^ dischargeArray(i)).ToString("f0")
            End If
        Next
    End Sub


    ''' <summary>
    ''' Turns the selected class column back into a flow for every sorted FDC entry, then into rates
    ''' in calendar month order for modifiedFlow. cellNo is the grid column, 2 for A up to 7 for F.
    ''' The 17 values are read from the rounded grid text and converted to Single, so they carry the
    ''' table's precision rather than the log arrays'.
    ''' </summary>
    Public Sub Modified_Ts(ByVal cellNo As Integer)
        'read the datagrid
        For i As Integer = 0 To 16
            Modified_Seventeendis(i) = DataGridView_classes.Rows(i).Cells(cellNo).Value
        Next


        ' Places each entry's plotting position on the 17 point curve by straight-line
        ' interpolation between the neighbouring percentiles, extending the end segment below the
        ' first or above the last percentile. Example: percentiles 10 and 20 with values 50 and 30
        ' give 40 at position 15, from 50 - (20 / 10) * 5.
        For i As Integer = 0 To Displayflow.dataFdcCount - 1
            If Displayflow.Plotting_Position(i) < Displayflow.seventeenPer(0) Then
                Modified_Dis(i) = (((Modified_Seventeendis(0) - Modified_Seventeendis(1)) / (Displayflow.seventeenPer(1) - Displayflow.seventeenPer(0))) * (Displayflow.seventeenPer(0) - Displayflow.Plotting_Position(i)) + Modified_Seventeendis(0))
            ElseIf Displayflow.Plotting_Position(i) > Displayflow.seventeenPer(16) Then
                Modified_Dis(i) = -(((Modified_Seventeendis(15) - Modified_Seventeendis(16)) / (Displayflow.seventeenPer(16) - Displayflow.seventeenPer(15))) * (Displayflow.Plotting_Position(i) - Displayflow.seventeenPer(16))) + Modified_Seventeendis(16)
            Else
                ' A position equal to a percentile takes that value directly. The j = 16 exit
                ' comes before j + 1 would pass the last index.
                For j As Integer = 0 To 16
                    If Displayflow.Plotting_Position(i) = Displayflow.seventeenPer(j) Then
                        Modified_Dis(i) = Modified_Seventeendis(j)
                    End If
                    If j = 16 Then Exit For
                    If (Displayflow.Plotting_Position(i) > Displayflow.seventeenPer(j)) And (Displayflow.Plotting_Position(i) < Displayflow.seventeenPer(j + 1)) Then
                        Modified_Dis(i) = -(((Modified_Seventeendis(j) - Modified_Seventeendis(j + 1)) / (Displayflow.seventeenPer(j + 1) - Displayflow.seventeenPer(j))) * (Displayflow.Plotting_Position(i) - Displayflow.seventeenPer(j))) + Modified_Seventeendis(j)
                    End If
                Next

            End If
            ' Extrapolating past the last percentile can go below zero, so negative flows are set
            ' to 0.
            If Modified_Dis(i) < 0 Then Modified_Dis(i) = 0
        Next


        ' The ElseIf misses no minimum: after the first entry has set both values, any value above
        ' the maximum is not below the minimum.
        Modified_max = 0
        Modified_min = Modified_Dis(0)
        For i As Integer = 0 To Displayflow.dataFdcCount - 1
            If Modified_Dis(i) > Modified_max Then
                Modified_max = Modified_Dis(i)
            ElseIf Modified_Dis(i) < Modified_min Then
                Modified_min = Modified_Dis(i)
            End If
        Next
        ' Must run before the rate conversion, which reads modifiedPoints to find each entry's
        ' month.
        OriginalIndex()

        Dim monthindex As Integer
        ' Converts each monthly volume from million cubic metres, the unit in the axis title, to
        ' cubic metres per second. modifiedPoints Mod 12 picks the month's day count. Example:
        ' 2.592 in a 30 day month gives 2,592,000 / 2,592,000 = 1.
        For i As Integer = 0 To Displayflow.dataFdcCount - 1
            monthindex = modifiedPoints(i) Mod 12
            modifiedDisrate(i) = (Modified_Dis(i) * 1000000) / (Displayflow.noDays(monthindex) * 24 * 3600)
        Next

        ' Puts each rate at its month and caps it at that month's value in
        ' Mainform.DischargeSingle, so no month ends above its original flow.
        For i As Integer = 0 To Displayflow.dataFdcCount - 1
            modifiedArranged.SetValue(modifiedDisrate(i), modifiedPoints(i))
            If modifiedArranged(modifiedPoints(i)) > Mainform.DischargeSingle(modifiedPoints(i)) Then
                modifiedArranged(modifiedPoints(i)) = Mainform.DischargeSingle(modifiedPoints(i))

            End If
        Next

        ' Every month whose fdcDischarge is −9.9 gets −9.9 in modifiedArranged too, after the
        ' cap above.
        For i As Integer = 0 To Mainform.noMonths - 1
            If Displayflow.fdcDischarge(i) = -9.9F Then
                modifiedArranged(i) = -9.9
            End If

        Next

    End Sub

    ''' <summary>
    ''' For each sorted FDC entry, finds a month whose value in Displayflow.originalFDC equals it.
    ''' Months already stored in modifiedPoints are skipped through checkprocedure, so entries with
    ''' equal flows are steered to different months. The inner loop does not stop at a match, so the
    ''' last free matching month is kept.
    ''' </summary>
    Public Sub OriginalIndex()
        For i As Integer = 0 To Displayflow.dataFdcCount - 1
            For j As Integer = 0 To Mainform.noMonths - 1
                position = j
                If Displayflow.FDCArray(i) = Displayflow.originalFDC(j) AndAlso (Not Array.Exists(modifiedPoints, New Predicate(Of Integer)(AddressOf checkprocedure))) Then
                    modifiedPoints(i) = j
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Predicate for Array.Exists that returns True when an element equals the shared position
    ''' field.
    ''' </summary>
    Public Function checkprocedure(ByVal element As Integer) As Boolean
        If (element = position) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Writes a two column, tab separated text file: the header row, then the 17 percentile labels
    ''' beside the grid text of column n.
    ''' </summary>
    Public Sub selectedColumn(ByVal n As Integer, ByVal filename As String)

        Dim colname(1) As String
        colname(0) = DataGridView_classes.Columns(0).HeaderText.ToString
        colname(1) = DataGridView_classes.Columns(n).HeaderText.ToString
        Dim columnfill(16) As String

        For i As Integer = 0 To 16
            columnfill(i) = DataGridView_classes.Rows(i).Cells(n).Value
        Next

        ' Uses VB file number 1, which FileClose(1) releases at the end; OpenMode.Output replaces
        ' any existing file, and the save dialog has already asked about overwriting.
        FileOpen(1, filename, OpenMode.Output)
        PrintLine(1, colname(0), TAB, colname(1))
        For i As Integer = 0 To 16 ' values
            PrintLine(1, DataGridView_classes.Rows(i).Cells(0).Value.ToString, TAB, columnfill(i))
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Trapezoid-rule area under a 17 point curve in normal flow units: each of the 16 gaps between
    ''' percentiles adds the mean of its two flows times the gap width in percent. Example: log
    ''' values 1 and 0, that is flows 10 and 1, over a 5 percent gap add 27.5. The total is
    ''' multiplied by 12 and divided by 100; PercentMAR divides two such areas, so this scaling
    ''' cancels there.
    ''' </summary>
    Public Function Curvearea(ByVal Array() As Single)
        Dim curvearea_total As Single = 0
        Dim par_area As Single
        For i As Integer = 0 To 15
            par_area = ((10 ^ Array(i) + 10 ^ Array(i + 1)) / 2 * (Displayflow.seventeenPer(i + 1) - Displayflow.seventeenPer(i)))
            curvearea_total = curvearea_total + par_area
        Next

        Curvearea = (curvearea_total * 12) / 100
    End Function
    ''' <summary>
    ''' Fills the second array in place with 10 to the power of each of the first array's 17 log
    ''' values; both arrays need at least 17 elements.
    ''' </summary>
    Public Sub Normaldischarges(ByVal Logseventeenarray() As Single, ByVal Normalseventeenarray() As Single)

        For i As Integer = 0 To 16
            Normalseventeenarray(i) = 10 ^ Logseventeenarray(i)
        Next
    End Sub
    ''' <summary>
    ''' Refreshes all twelve normal-scale class arrays from the log arrays; the _lt0 arrays are
    ''' converted whether or not values below zero are present.
    ''' </summary>
    Public Sub ConverttoNormalDischarges()
        Normaldischarges(SeventeenDis_A, SeventeendisANormal)
        Normaldischarges(SeventeenDis_B, SeventeendisBNormal)
        Normaldischarges(SeventeenDis_C, SeventeendisCNormal)
        Normaldischarges(SeventeenDis_D, SeventeendisDNormal)
        Normaldischarges(SeventeenDis_E, SeventeendisENormal)
        Normaldischarges(SeventeenDis_F, SeventeendisFNormal)

        Normaldischarges(SeventeenDis_A_lt0, SeventeendisANormal_lt0)
        Normaldischarges(SeventeenDis_B_lt0, SeventeendisBNormal_lt0)
        Normaldischarges(SeventeenDis_C_lt0, SeventeendisCNormal_lt0)
        Normaldischarges(SeventeenDis_D_lt0, SeventeendisDNormal_lt0)
        Normaldischarges(SeventeenDis_E_lt0, SeventeendisENormal_lt0)
        Normaldischarges(SeventeenDis_F_lt0, SeventeendisFNormal_lt0)

    End Sub
    ''' <summary>
    ''' Computes each class's curve area as a percentage of the reference area, rounded to one
    ''' decimal. The reference uses Displayflow.seventeenMAR rather than seventeenDis. With method 2
    ''' and values below zero, the classes use the _lt0 arrays. Example: areas of 45 and 150 give
    ''' 30.0.
    ''' </summary>
    Public Sub PercentMAR()

        CurveArea_Natural = Curvearea(Displayflow.seventeenMAR)

        If Mainform.methodoption = 2 Then
            If Displayflow.logcountlt0 = 0 Then
                CurveArea_A = Curvearea(SeventeenDis_A)
                CurveArea_B = Curvearea(SeventeenDis_B)
                CurveArea_C = Curvearea(SeventeenDis_C)
                CurveArea_D = Curvearea(SeventeenDis_D)
                CurveArea_E = Curvearea(SeventeenDis_E)
                CurveArea_F = Curvearea(SeventeenDis_F)

                percentMAR_A = Math.Round(CurveArea_A / CurveArea_Natural * 100, 1)
                percentMAR_B = Math.Round(CurveArea_B / CurveArea_Natural * 100, 1)
                percentMAR_C = Math.Round(CurveArea_C / CurveArea_Natural * 100, 1)
                percentMAR_D = Math.Round(CurveArea_D / CurveArea_Natural * 100, 1)
                percentMAR_E = Math.Round(CurveArea_E / CurveArea_Natural * 100, 1)
                percentMAR_F = Math.Round(CurveArea_F / CurveArea_Natural * 100, 1)

            Else
                CurveArea_A = Curvearea(SeventeenDis_A_lt0)
                CurveArea_B = Curvearea(SeventeenDis_B_lt0)
                CurveArea_C = Curvearea(SeventeenDis_C_lt0)
                CurveArea_D = Curvearea(SeventeenDis_D_lt0)
                CurveArea_E = Curvearea(SeventeenDis_E_lt0)
                CurveArea_F = Curvearea(SeventeenDis_F_lt0)

                percentMAR_A = Math.Round(CurveArea_A / CurveArea_Natural * 100, 1)
                percentMAR_B = Math.Round(CurveArea_B / CurveArea_Natural * 100, 1)
                percentMAR_C = Math.Round(CurveArea_C / CurveArea_Natural * 100, 1)
                percentMAR_D = Math.Round(CurveArea_D / CurveArea_Natural * 100, 1)
                percentMAR_E = Math.Round(CurveArea_E / CurveArea_Natural * 100, 1)
                percentMAR_F = Math.Round(CurveArea_F / CurveArea_Natural * 100, 1)

            End If
        ElseIf Mainform.methodoption = 1 Then
            CurveArea_A = Curvearea(SeventeenDis_A)
            CurveArea_B = Curvearea(SeventeenDis_B)

            percentMAR_A = Math.Round(CurveArea_A / CurveArea_Natural * 100, 1)
            percentMAR_B = Math.Round(CurveArea_B / CurveArea_Natural * 100, 1)

        End If
    End Sub
    ''' <summary>
    ''' Form paint copies the stored percentages into the text boxes, so the boxes show whatever
    ''' PercentMAR last computed; method 1 fills only A and B. The instruction text is reset on
    ''' every paint.
    ''' </summary>
    Private Sub Lateral_FDc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        e.Graphics.Clear(Me.BackColor)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

        If Mainform.methodoption = 2 Then
            TextBoxA.Text = Convert.ToString(percentMAR_A)
            TextBoxB.Text = Convert.ToString(percentMAR_B)
            TextBoxC.Text = Convert.ToString(percentMAR_C)
            TextBoxD.Text = Convert.ToString(percentMAR_D)
            TextBoxE.Text = Convert.ToString(percentMAR_E)
            TextBoxF.Text = Convert.ToString(percentMAR_F)
        ElseIf Mainform.methodoption = 1 Then
            TextBoxA.Text = Convert.ToString(percentMAR_A)
            TextBoxB.Text = Convert.ToString(percentMAR_B)

        End If
        lateral_label.Visible = True
        lateral_label.Text = "Select environmental management class for your data by clicking the radio button. This highlights and selects corresponding environmental flow duration curve."


    End Sub
    ''' <summary>
    ''' Checking B colours grid column 3 light blue, B's column after the percentile and REF
    ''' columns, and highlights its curve. Unchecking returns the column to white and redraws the
    ''' curve at normal width with its own colour for the letter. The other class buttons follow the
    ''' same pattern.
    ''' </summary>
    Private Sub RadioButtonB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonB.CheckedChanged

        If RadioButtonB.Checked() = True Then
            DataGridView_classes.Columns(3).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(3).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.DarkBlue, 2.5, FDCPoints_B, "B", Brushes.Black)
        Else
            DataGridView_classes.Columns(3).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(3).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.DarkBlue, 1.5, FDCPoints_B, "B", Brushes.DarkBlue)

        End If

    End Sub

    ''' <summary>
    ''' Class A uses grid column 2, the first class column after the percentile and REF columns.
    ''' </summary>
    Private Sub RadioButtonA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonA.CheckedChanged

        If RadioButtonA.Checked() = True Then
            DataGridView_classes.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(2).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.Blue, 2.5, FDCPoints_A, "A", Brushes.Black)
        Else
            DataGridView_classes.Columns(2).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(2).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.Blue, 1.5, FDCPoints_A, "A", Brushes.Blue)

        End If

    End Sub
    ''' <summary>
    ''' Returns to the main map screen, closing modifiedFlow, this form and Displayflow. When
    ''' dboption is not 1, the basin and river shapefiles are loaded again with grey basin fills and
    ''' the map tools are turned off.
    ''' </summary>
    Private Sub MainScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainScreen_lateralMenu.Click
        modifiedFlow.Close()
        Close()
        Displayflow.Close()
        Mainform.Show()
        Dim obj_Utilities1 As Utilities = New Utilities
        If Mainform.dboption = 1 Then

            Mainform.ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."
        Else
            ' Closing Displayflow has already added its own layers, so the map is cleared first.
            Mainform.AxMap_mainform.RemoveAllLayers()
            ' The indices 1 to 4 passed to LayerVisible and Shapefile_LineColor follow the order
            ' in which the layers are added here, so adding or moving a layer shifts the layers
            ' after it.
            Mainform.Addlayer_shapefile(obj_Utilities1.CombinePath(Mainform.path, "Layers\Basins\Karnali_Mohana\KarMo_Subbasins_2.WGS 84.shp"))
            Mainform.LayerVisible(1, True)
            Mainform.Shapefile_LineColor(1, 200, 200, 200)
            Dim basin_color1 As ULong = RGB(200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(1, basin_color1)

            Mainform.Addlayer_shapefile(obj_Utilities1.CombinePath(Mainform.path, "Layers\Basins\Mahakali\MaKali_subbasins.WGS 84.shp"))
            Mainform.LayerVisible(2, True)
            Mainform.Shapefile_LineColor(2, 200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(2, basin_color1)

            Mainform.Addlayer_shapefile(obj_Utilities1.CombinePath(Mainform.path, "Layers\River\Mahakali\MaKali_River2.WGS 84.shp"))
            Mainform.LayerVisible(3, True)
            Mainform.Shapefile_LineColor(3, 77, 94, 119)

            Mainform.Addlayer_shapefile(obj_Utilities1.CombinePath(Mainform.path, "Layers\River\Karnali_Mohana\riverKarM4fm30mDemlatlong.shp"))
            Mainform.LayerVisible(4, True)
            Mainform.Shapefile_LineColor(4, 77, 94, 119)


            ' Default cursor, no cursor mode, and no mouse down or move events raised by the map
            ' control.
            Mainform.AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrMapDefault
            Mainform.AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmNone
            Mainform.AxMap_mainform.SendMouseDown = False
            Mainform.AxMap_mainform.SendMouseMove = False

            Mainform.button_pan.Enabled = False
            Mainform.button_select.Enabled = False
            Mainform.button_zoom_full.Enabled = False
            Mainform.button_zoomin.Enabled = False
            Mainform.button_zoomout.Enabled = False
            Mainform.ToolTip_main.Hide(Mainform.AxMap_mainform)

            Mainform.ToolStripStatusLabelMain.Text = ""
            Mainform.AxMap_mainform.Refresh()

            Mainform.ToolStripStatusLabelMain.Text = "Select a Data Source Option from Data Menu"
        End If


    End Sub

    ''' <summary>
    ''' Goes back one step to Displayflow, closing modifiedFlow and this form and resetting
    ''' Displayflow's status text.
    ''' </summary>
    Private Sub previous_Lateralmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles previous_Lateralmenu.Click
        modifiedFlow.Close()
        Close()
        Displayflow.Show()
        Displayflow.StatusLabel_displayflow.Text = "Display and Examine Characteristics of Selected Flow Time Series"

    End Sub

    ''' <summary>
    ''' Builds the modified series for the checked class, passing grid column 2 for A up to 7 for F,
    ''' before showing modifiedFlow so that form sees the new arrays. With no class checked, a
    ''' message is shown and nothing is built.
    ''' </summary>
    Private Sub DisplayTSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayTSToolStripMenuItem.Click
        If RadioButtonA.Checked Then
            Modified_Ts(2)
        ElseIf RadioButtonB.Checked Then
            Modified_Ts(3)
        ElseIf RadioButtonC.Checked Then
            Modified_Ts(4)
        ElseIf RadioButtonD.Checked Then
            Modified_Ts(5)
        ElseIf RadioButtonE.Checked Then
            Modified_Ts(6)
        ElseIf RadioButtonF.Checked Then
            Modified_Ts(7)
        Else
            MsgBox("Please select an environmental management class", MsgBoxStyle.Critical, "SELECT ENVIRONMENTAL MANAGEMENT CLASS")
            Exit Sub
        End If

        modifiedFlow.Show()

    End Sub

    ''' <summary>
    ''' Saves only the checked class's column beside the percentile labels; the check at the top
    ''' stops the dialog from opening when no class is chosen.
    ''' </summary>
    Private Sub SaveSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveSelectionToolStripMenuItem.Click
        If Not RadioButtonA.Checked AndAlso Not RadioButtonB.Checked AndAlso Not RadioButtonC.Checked AndAlso Not RadioButtonD.Checked AndAlso Not RadioButtonE.Checked AndAlso Not RadioButtonF.Checked Then
            MsgBox("Please select an environmental management class", MsgBoxStyle.Critical, "SELECT ENVIRONMENTAL MANAGEMENT CLASS")
            Exit Sub
        End If
        SaveallDialog.CreatePrompt = False
        SaveallDialog.OverwritePrompt = True
        SaveallDialog.DefaultExt = "txt"
        SaveallDialog.Filter = "Text files (*.txt)|*.txt"

        If SaveallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fileName As String = SaveallDialog.FileName
            If RadioButtonA.Checked Then
                selectedColumn(2, fileName)

            ElseIf RadioButtonB.Checked Then
                selectedColumn(3, fileName)
            ElseIf RadioButtonC.Checked Then
                selectedColumn(4, fileName)
            ElseIf RadioButtonD.Checked Then
                selectedColumn(5, fileName)
            ElseIf RadioButtonE.Checked Then
                selectedColumn(6, fileName)
            ElseIf RadioButtonF.Checked Then
                selectedColumn(7, fileName)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the whole table as tab separated text: eight columns for method 2, and four for method
    ''' 1 (percentile, REF, A and B). All eight grid columns are read in both cases.
    ''' </summary>
    Private Sub SaveAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllToolStripMenuItem.Click
        SaveallDialog.CreatePrompt = False
        SaveallDialog.OverwritePrompt = True
        SaveallDialog.DefaultExt = "txt"
        SaveallDialog.Filter = "Text files (*.txt)|*.txt"

        If SaveallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim number(16, 7) As Object
            Dim colhead(7) As String
            Dim fileName As String = SaveallDialog.FileName
            For i As Integer = 0 To 16
                For j As Integer = 0 To 7
                    number(i, j) = DataGridView_classes.Rows(i).Cells(j).Value
                    colhead(j) = DataGridView_classes.Columns(j).HeaderText.ToString
                Next
            Next
            ' Same file number 1 as selectedColumn, released by FileClose(1) below.
            FileOpen(1, fileName, OpenMode.Output)

            If Mainform.methodoption = 2 Then
                PrintLine(1, colhead(0), TAB, colhead(1), TAB, colhead(2), TAB, colhead(3), TAB, colhead(4), TAB, colhead(5), TAB, colhead(6), TAB, colhead(7))
                For i As Integer = 0 To 16
                    PrintLine(1, number(i, 0), TAB, number(i, 1), TAB, number(i, 2), TAB, number(i, 3), TAB, number(i, 4), TAB, number(i, 5), TAB, number(i, 6), TAB, number(i, 7))
                Next
            ElseIf Mainform.methodoption = 1 Then
                PrintLine(1, colhead(0), TAB, colhead(1), TAB, colhead(2), TAB, colhead(3))
                For i As Integer = 0 To 16
                    PrintLine(1, number(i, 0), TAB, number(i, 1), TAB, number(i, 2), TAB, number(i, 3))
                Next
            End If
            FileClose(1)
        End If


    End Sub

    Private Sub DisclaimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerToolStripMenuItem.Click
        Disclaimer.Show()
    End Sub
    Private Sub AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Click
        About.Show()

    End Sub

    Private Sub GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Click
        Help.ShowHelp(Me, Mainform.helpPath)
    End Sub


    ''' <summary>
    ''' ResizeRedraw makes the form repaint fully on resize, which also refreshes the percentage
    ''' boxes and the instruction text.
    ''' </summary>
    Private Sub Lateral_FDc_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.ResizeRedraw = True

    End Sub

    Private Sub PanelFDC_class_Resize(sender As Object, e As EventArgs) Handles PanelFDC_class.Resize
        ' Refresh repaints the form and its child controls at once, so the chart geometry and
        ' stored points follow the new panel size.
        Me.Refresh()
        Me.ResizeRedraw = True
    End Sub

    ''' <summary>
    ''' Class C follows the same pattern with grid column 4 and the Indigo pen used for its curve in
    ''' the paint handler.
    ''' </summary>
    Private Sub RadioButtonC_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonC.CheckedChanged
        If RadioButtonC.Checked() = True Then
            DataGridView_classes.Columns(4).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(4).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.Indigo, 2.5, FDCPoints_C, "C", Brushes.Black)
        Else
            DataGridView_classes.Columns(4).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(4).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.Indigo, 1.5, FDCPoints_C, "C", Brushes.Indigo)
        End If
    End Sub

    ''' <summary>
    ''' Class D uses grid column 5 and the DarkViolet pen.
    ''' </summary>
    Private Sub RadioButtonD_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonD.CheckedChanged
        If RadioButtonD.Checked() = True Then
            DataGridView_classes.Columns(5).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(5).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.DarkViolet, 2.5, FDCPoints_D, "D", Brushes.Black)
        Else
            DataGridView_classes.Columns(5).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(5).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.DarkViolet, 1.5, FDCPoints_D, "D", Brushes.DarkViolet)
        End If
    End Sub

    ''' <summary>
    ''' Class E uses grid column 6 and the Magenta pen.
    ''' </summary>
    Private Sub RadioButtonE_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonE.CheckedChanged
        If RadioButtonE.Checked() = True Then
            DataGridView_classes.Columns(6).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(6).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.Magenta, 2.5, FDCPoints_E, "E", Brushes.Black)
        Else
            DataGridView_classes.Columns(6).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(6).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.Magenta, 1.5, FDCPoints_E, "E", Brushes.Magenta)
        End If
    End Sub

    ''' <summary>
    ''' Class F uses grid column 7, the last grid column, and the Crimson pen used for its curve in
    ''' the paint handler.
    ''' </summary>
    Private Sub RadioButtonF_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonF.CheckedChanged
        If RadioButtonF.Checked() = True Then
            DataGridView_classes.Columns(7).DefaultCellStyle.BackColor = Color.LightBlue
            DataGridView_classes.Columns(7).HeaderCell.Style.BackColor = Color.LightBlue
            Chart_Highlight(Color.Crimson, 2.5, FDCPoints_F, "F", Brushes.Black)
        Else
            DataGridView_classes.Columns(7).DefaultCellStyle.BackColor = Color.White
            DataGridView_classes.Columns(7).HeaderCell.Style.BackColor = Color.White
            Chart_Highlight(Color.Crimson, 1.5, FDCPoints_F, "F", Brushes.Crimson)
        End If
    End Sub

End Class
