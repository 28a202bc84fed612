' Shows a chart of the natural reference flow against the environmental flow month by month, saves
' both series to a two-column text file and leads back to the earlier forms. Load reads shared
' state held by other forms: Mainform.noMonths, Mainform.month and Mainform.DischargeSingle give
' the dates and reference flow, Lateral_FDC1.modifiedArranged gives the environmental flow and
' Displayflow.TSRange gives the Y range, so all of these must be filled before this form is shown.
' The Save menu item goes through selectedClass, which runs the environmental values through
' numberFormat. Closing the form brings Lateral_FDC1 back into view, while the main-screen item
' also closes the earlier forms and resets the map on Mainform.
Imports ZedGraph
Public Class modifiedFlow
    Public zoomcount As Integer
    ''' <summary>
    ''' Runs on every close, including the Close calls in the Previous and main-screen menu
    ''' handlers, so Lateral_FDC1 is shown again whenever this form goes away.
    ''' </summary>
    Private Sub modifiedFlow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Lateral_FDC1.Show()
    End Sub

    Private Sub modifiedFlow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        ToolStripStatusLabel1.Text = "Click and Drag Left Mouse Button to Zoom In; Press Middle Mouse button and drag to Pan"
        Dim myPanemo As GraphPane = ZedGraph_modifiedFlow.GraphPane

        myPanemo.Fill = New Fill(Color.Ivory)

        myPanemo.Chart.Fill = New Fill(Color.Ivory)
        With myPanemo.Legend
            .FontSpec.Family = "Tahoma"
            .FontSpec.Size = 10
        End With

        With myPanemo.Title
            .FontSpec.Family = "Tahoma"
            .FontSpec.Size = 10
            .Text = ""
        End With

        myPanemo.XAxis.Title.Text = "Month"
        myPanemo.XAxis.Title.FontSpec.Family = "Tahoma"
        myPanemo.XAxis.Title.FontSpec.Size = 10
        myPanemo.XAxis.Title.FontSpec.IsBold = False
        myPanemo.YAxis.Title.Text = "Flow (m3/s)"
        myPanemo.YAxis.Title.FontSpec.Family = "Tahoma"
        myPanemo.YAxis.Title.FontSpec.Size = 10
        myPanemo.YAxis.Title.FontSpec.IsBold = False

        ' Major gridlines are switched on for both axes; the minor grid colour and width only
        ' style lines that stay hidden unless MinorGrid.IsVisible is set.
        myPanemo.XAxis.MajorGrid.IsVisible = True
        myPanemo.XAxis.MajorGrid.Color = Drawing.Color.Silver
        myPanemo.XAxis.MajorGrid.PenWidth = 0.3
        myPanemo.XAxis.MinorGrid.Color = Drawing.Color.Silver
        myPanemo.XAxis.MinorGrid.PenWidth = 0.3

        myPanemo.YAxis.MajorGrid.IsVisible = True
        myPanemo.YAxis.MajorGrid.Color = Drawing.Color.Silver
        myPanemo.YAxis.MajorGrid.PenWidth = 0.3
        myPanemo.YAxis.MinorGrid.Color = Drawing.Color.Silver
        myPanemo.YAxis.MinorGrid.PenWidth = 0.3

        ' Tics are drawn only outside the chart, on the bottom and left axes, in the same silver
        ' as the grid.
        myPanemo.XAxis.MajorTic.IsOpposite = False
        myPanemo.XAxis.MajorTic.PenWidth = 0.3
        myPanemo.XAxis.MinorTic.IsOpposite = False
        myPanemo.XAxis.MajorTic.IsInside = False
        myPanemo.XAxis.MajorTic.IsOutside = True
        myPanemo.XAxis.MinorTic.Color = Drawing.Color.Silver
        myPanemo.XAxis.MajorTic.Color = Drawing.Color.Silver
        myPanemo.XAxis.MinorTic.Size = 3
        myPanemo.XAxis.MinorTic.PenWidth = 0.3
        myPanemo.XAxis.MinorTic.IsInside = False
        myPanemo.XAxis.MinorTic.IsOutside = True

        'set settings for y major tic and y minor tic 
        myPanemo.YAxis.MajorTic.IsOpposite = False
        myPanemo.YAxis.MinorTic.IsOpposite = False
        myPanemo.YAxis.MajorTic.IsInside = False
        myPanemo.YAxis.MajorTic.IsOutside = True
        myPanemo.YAxis.MinorTic.IsInside = False
        myPanemo.YAxis.MinorTic.IsOutside = True
        myPanemo.YAxis.MajorTic.Color = Drawing.Color.Silver
        myPanemo.YAxis.MinorTic.Color = Drawing.Color.Silver
        myPanemo.YAxis.MajorTic.Size = 5
        myPanemo.YAxis.MajorTic.PenWidth = 0.3
        myPanemo.YAxis.MinorTic.Size = 3
        myPanemo.YAxis.MinorTic.PenWidth = 0.3

        myPanemo.YAxis.Scale.Min = 0
        ' The Y range is fixed at 0 to Displayflow.TSRange, not fitted to the curves. PickScale
        ' then picks the tic steps for that range, and needs a Graphics to measure the label
        ' fonts.
        myPanemo.YAxis.Scale.Max = Displayflow.TSRange
        Dim mygraphic As System.Drawing.Graphics
        mygraphic = Me.ZedGraph_modifiedFlow.CreateGraphics
        ' The third argument is the factor ZedGraph applies to font sizes while measuring the
        ' labels.
        myPanemo.YAxis.Scale.PickScale(myPanemo, mygraphic, 0.75)
        ' The Graphics from CreateGraphics is needed only for PickScale, so it is released
        ' straight after.
        mygraphic.Dispose()
        'set y axis label font settings 
        myPanemo.YAxis.Scale.FontSpec.Family = "tahoma"
        myPanemo.YAxis.Scale.FontSpec.Size = 9

        'set settings for x axis
        With myPanemo.XAxis.Scale
            ' The text axis set below plots month i at position i + 1, so the axis runs from 1 to
            ' noMonths. A MajorStep of 12 puts one major tic per year, so 120 months give 10
            ' yearly gridlines, the first on the first month.
            .Min = 1
            .Max = Mainform.noMonths
            .MajorStep = 12
            .MinorStep = 1
            .BaseTic = 1
        End With
        Dim sc As ZedGraph.Scale

        'function to add data to the line graph
        Dim refevents As New PointPairList
        Dim envevents As New PointPairList

        Dim flow, eflow As Double
        Dim xtick() As String

        ' Points use the 0-based month index as X. A negative value in either series is plotted as
        ' zero, so -0.3 draws at 0, but selectedClass writes the original values to the file.
        For count As Integer = 0 To Mainform.noMonths - 1
            flow = Mainform.DischargeSingle(count)
            If flow < 0 Then
                flow = 0
            End If
            eflow = Lateral_FDC1.modifiedArranged(count)
            If eflow < 0 Then
                eflow = 0
            End If
            refevents.Add(count, flow)
            envevents.Add(count, eflow)
        Next

        ' Both curves are plain lines with no point markers, and the legend shows the names given
        ' here.
        myPanemo.AddCurve("Natural Reference Flow", refevents, Drawing.Color.Teal, ZedGraph.SymbolType.None)
        myPanemo.AddCurve("Environmental Flow", envevents, Drawing.Color.PaleVioletRed, ZedGraph.SymbolType.None)


        ' MakeNewScale builds a text scale from the current X scale only to carry the labels.
        ' Setting XAxis.Type to Text then gives the axis a new scale object of its own, which is
        ' why the labels are copied onto it afterwards.
        sc = myPanemo.XAxis.Scale.MakeNewScale(myPanemo.XAxis.Scale, AxisType.Text)
        ' Sizing the array to one slot first keeps xtick from being Nothing when noMonths is 0;
        ' the loop then grows it by one slot per month.
        ReDim Preserve xtick(0)
        For count As Integer = 0 To Mainform.noMonths - 1
            ReDim Preserve xtick(count)
            ' Each month code is read as four year digits followed by two month digits, so
            ' "199503" becomes the label "1995.03".
            xtick.SetValue(Mainform.month(count).Substring(0, 4) & "." & Mainform.month(count).Substring(4, 2), count)
        Next
        sc.TextLabels = xtick
        myPanemo.XAxis.Type = AxisType.Text
        myPanemo.XAxis.Scale.TextLabels = sc.TextLabels

        myPanemo.XAxis.Scale.FontSpec.Family = "tahoma"
        myPanemo.XAxis.Scale.FontSpec.Size = 9
        myPanemo.XAxis.Scale.FontSpec.Angle = 90
        ' Invalidate makes the control repaint with the new curves and axis settings.
        ZedGraph_modifiedFlow.Invalidate()
    End Sub

    Private Sub btnModfZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModfZoom.Click

    End Sub

    Private Sub btnModZoomall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModZoomall.Click

    End Sub
    Private Sub Previous_menuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Previous_menuItem.Click

    End Sub
    Private Sub mainscreen_menuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainscreen_menuItem.Click

    End Sub

    Private Sub Save_menuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_menuItem.Click

    End Sub
    ''' <summary>
    ''' Writes the file named by filename as two columns: a heading row, then the first month as
    ''' "MM/YYYY" under both headings, then one row per month. FileOpen in Output mode creates the
    ''' file or replaces its contents. TAB() with no argument moves the second value to the next
    ''' print zone. Reference flows are written as stored, while environmental flows go through
    ''' numberFormat first. For a first month code "199503", the second line reads "03/1995" twice.
    ''' </summary>
    Public Sub selectedClass(ByVal filename As String)
        Dim StartDate As String
        Dim count As Integer
        ' Holds the formatted environmental flows, one per month, and is filled before the file is
        ' opened.
        Dim ModifiedD(Mainform.noMonths - 1) As String
        StartDate = Mainform.month(0).Substring(4, 2) & "/" & Mainform.month(0).Substring(0, 4)
        For count = 0 To Mainform.noMonths - 1
            ModifiedD(count) = numberFormat(Lateral_FDC1.modifiedArranged(count))
        Next
        ' File number 1 is fixed here and is freed by FileClose at the end.
        FileOpen(1, filename, OpenMode.Output)
        PrintLine(1, "Ref flow", TAB(), "Env flow")
        PrintLine(1, StartDate, TAB(), StartDate)
        For count = 0 To Mainform.noMonths - 1
            PrintLine(1, Mainform.DischargeSingle(count), TAB(), ModifiedD(count))
        Next
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Clears the form's own surface to its back colour. The smoothing and text hints set here
    ''' apply only to this event's Graphics object, not to the ZedGraph control.
    ''' </summary>
    Private Sub modifiedFlow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        e.Graphics.Clear(Me.BackColor)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
    End Sub
    ''' <summary>
    ''' Chooses the number of decimals from the size of the value, with fewer decimals as the value
    ''' grows. For example, 0.0456 gives "0.046", 5.1234 gives "5.123", 45.678 gives "45.68", 456.78
    ''' gives "456.8" and 1234.4 gives "1234". Any value below 0.00001, including every negative
    ''' one, takes six decimals, so -2 gives "-2.000000".
    ''' </summary>
    Public Function numberFormat(ByVal inString As Single) As String
        If inString < 0.00001 Then
            numberFormat = inString.ToString("f6")
        ElseIf inString < 0.0001 And inString >= 0.00001 Then
            numberFormat = inString.ToString("f5")
        ElseIf inString < 0.001 And inString >= 0.0001 Then
            numberFormat = inString.ToString("f4")
        ElseIf inString < 1 And inString >= 0.001 Then
            numberFormat = inString.ToString("f3")
        ElseIf inString < 10 And inString >= 1 Then
            numberFormat = inString.ToString("f3")
        ElseIf inString < 100 And inString >= 10 Then
            numberFormat = inString.ToString("f2")
        ElseIf inString >= 100 And inString < 1000 Then
            numberFormat = inString.ToString("f1")
        ElseIf inString >= 1000 Then
            numberFormat = inString.ToString("f0")
        End If
    End Function

    Private Sub DisclaimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerToolStripMenuItem.Click

    End Sub

    Private Sub AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Click

    End Sub

    Private Sub GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlobalEnvironmentalFlowCalculatorHelpToolStripMenuItem.Click

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Asks for a .txt file name, prompts before overwriting an existing file but not before
    ''' creating a new one, and writes the file only when the user confirms with OK.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveDialog.CreatePrompt = False
        SaveDialog.OverwritePrompt = True
        SaveDialog.DefaultExt = "txt"
        SaveDialog.Filter = "Text files (*.txt)|*.txt"
        If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim filename As String = SaveDialog.FileName
            selectedClass(filename)
        End If
    End Sub

    ''' <summary>
    ''' Closing this form fires FormClosed, which shows Lateral_FDC1. That form and Displayflow are
    ''' then closed, and Mainform is shown.
    ''' </summary>
    Private Sub MainScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainScreenToolStripMenuItem.Click
        Me.Close()
        Lateral_FDC1.Close()
        Displayflow.Close()
        Mainform.Show()
        Dim pathconstruct As New Utilities
        ' With dboption 1 the map is left as it is and only the status hint changes; any other
        ' option rebuilds the base map.
        If Mainform.dboption = 1 Then
            Mainform.ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."
        Else
            ' Closing Displayflow has already added its own layers, so the map is cleared first.
            Mainform.AxMap_mainform.RemoveAllLayers()
            ' Two basin layers are added with light grey (200, 200, 200) outlines and fill, then
            ' two river layers with (77, 94, 119) lines. The numbers passed to LayerVisible and
            ' Shapefile_LineColor run from 1 to 4 in the order the layers are added.
            Mainform.Addlayer_shapefile(pathconstruct.CombinePath(Mainform.path, "Layers\Basins\Karnali_Mohana\KarMo_Subbasins_2.WGS 84.shp"))
            Mainform.LayerVisible(1, True)
            Mainform.Shapefile_LineColor(1, 200, 200, 200)
            Dim configColor As System.UInt64 = RGB(200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(1, configColor)
            Mainform.Addlayer_shapefile(pathconstruct.CombinePath(Mainform.path, "Layers\Basins\Mahakali\MaKali_subbasins.WGS 84.shp"))
            Mainform.LayerVisible(2, True)
            Mainform.Shapefile_LineColor(2, 200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(2, configColor)
            Mainform.Addlayer_shapefile(pathconstruct.CombinePath(Mainform.path, "Layers\River\Mahakali\MaKali_River2.WGS 84.shp"))
            Mainform.LayerVisible(3, True)
            Mainform.Shapefile_LineColor(3, 77, 94, 119)
            Mainform.Addlayer_shapefile(pathconstruct.CombinePath(Mainform.path, "Layers\River\Karnali_Mohana\riverKarM4fm30mDemlatlong.shp"))
            Mainform.LayerVisible(4, True)
            Mainform.Shapefile_LineColor(4, 77, 94, 119)
            ' Map interaction is switched off: there is no cursor mode, no mouse events are sent,
            ' and the pan, select and zoom buttons are disabled. The map stays idle until a data
            ' source is chosen from the Data menu.
            Mainform.AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrNo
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
    ''' Closing fires FormClosed, which already shows Lateral_FDC1; the label text then prompts the
    ''' user to pick a management class again.
    ''' </summary>
    Private Sub PreviousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousToolStripMenuItem.Click
        Me.Close()
        Lateral_FDC1.Show()
        Lateral_FDC1.lateral_label.Text = "Select environmental management class for your data by clicking the radio button. This highlights and selects corresponding environmental flow duration curve."
    End Sub

    Private Sub GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Click
        ' Opens the help file whose path Mainform keeps in helpPath, with this form as the parent.
        System.Windows.Forms.Help.ShowHelp(Me, Mainform.helpPath)
    End Sub

    Private Sub DisclaimerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerToolStripMenuItem1.Click
        Disclaimer.Show()
    End Sub

    Private Sub AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutGlobalEnvironmentalFlowCalculatorToolStripMenuItem.Click
        About.Show()
    End Sub

    ' ZedGraph draws the drag-zoom rectangle through Windows GDI, which Mono lacks. Taking the moves
    ' of a left drag skips only that rectangle: the zoom itself is made on mouse-up.
    Private Function ZedGraph_modifiedFlow_MouseMoveEvent(ByVal sender As ZedGraphControl, ByVal e As MouseEventArgs) As Boolean Handles ZedGraph_modifiedFlow.MouseMoveEvent
        Return e.Button = MouseButtons.Left
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Steps back one zoom or pan state from the control's saved stack.
        ZedGraph_modifiedFlow.ZoomOut(ZedGraph_modifiedFlow.GraphPane)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Returns to the full, unzoomed view by going back past every saved zoom state.
        ZedGraph_modifiedFlow.ZoomOutAll(ZedGraph_modifiedFlow.GraphPane)
    End Sub
End Class
