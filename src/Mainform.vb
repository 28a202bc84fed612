''' <summary>
''' Main screen: the map of the subbasins and rivers, the Data menu with its two data options and
''' the Method menu. It holds the monthly flow series that the other screens read.
''' </summary>
Public Class Mainform
    ''' <summary>Whether the selected subbasin has a SWAT or a WEAP flow file in GangaDat.</summary>
    Public SWAT, WEAP As Boolean
    ''' <summary>Name of the selected subbasin, the first attribute of its shape.</summary>
    Public loadFilename As String
    ''' <summary>
    ''' The program folder, ending in a backslash, so that callers can append "GangaDat\" and
    ''' "Layers\...".
    ''' </summary>
    Public path As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "\"
    Public helpPath As String = path & "help.html"
    ''' <summary>1: a point on the map; 2: a flow file of one's own.</summary>
    Public dboption As Integer
    ''' <summary>1: classes A and B from seventeenpoints1; 2: classes A to F from seventeen_Points.</summary>
    Public methodoption As Integer = 2
    Public noYears, noMonths, noElements As Integer
    ''' <summary>Monthly flows in m3/s. A negative value marks a missing month.</summary>
    Public DischargeSingle() As Single
    ''' <summary>Each month of DischargeSingle as yyyyMM.</summary>
    Public month() As String
    ''' <summary>The largest monthly flow in m3/s.</summary>
    Public Max As Single

    ''' <summary>
    ''' Loads the four layers at handles 1 to 4, coloured as the Main Screen handlers of the other
    ''' screens do it, with the map tools off until a data option is chosen.
    ''' </summary>
    Private Sub Mainform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen()
        Dim utility As New Utilities
        Dim basin_color As UInteger = RGB(200, 200, 200)
        Addlayer_shapefile(utility.CombinePath(path, "Layers\Basins\Karnali_Mohana\KarMo_Subbasins_2.WGS 84.shp"))
        Addlayer_shapefile(utility.CombinePath(path, "Layers\Basins\Mahakali\MaKali_subbasins.WGS 84.shp"))
        Addlayer_shapefile(utility.CombinePath(path, "Layers\River\Mahakali\MaKali_River2.WGS 84.shp"))
        Addlayer_shapefile(utility.CombinePath(path, "Layers\River\Karnali_Mohana\riverKarM4fm30mDemlatlong.shp"))
        Shapefile_LineColor(1, 200, 200, 200)
        Shapefile_LineColor(2, 200, 200, 200)
        AxMap_mainform.set_ShapeLayerFillColor(1, basin_color)
        AxMap_mainform.set_ShapeLayerFillColor(2, basin_color)
        Shapefile_LineColor(3, 77, 94, 119)
        Shapefile_LineColor(4, 77, 94, 119)
        AxMap_mainform.ZoomToMaxExtents()
        AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrNo
        AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmNone
        ToolStripStatusLabelMain.Text = "Select a Data Source Option from Data Menu"
    End Sub

    ''' <summary>
    ''' Adds the shapefile to the map as the next layer handle. A file that can't be opened, or
    ''' Nothing from Utilities.CombinePath, adds no layer.
    ''' </summary>
    Public Sub Addlayer_shapefile(ByVal filename As String)
        Dim layer As New MapWinGIS.Shapefile
        If layer.Open(filename) Then AxMap_mainform.AddLayer(layer, True)
    End Sub

    Public Sub LayerVisible(ByVal handle As Integer, ByVal visible As Boolean)
        AxMap_mainform.set_LayerVisible(handle, visible)
    End Sub

    Public Sub Shapefile_LineColor(ByVal handle As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
        AxMap_mainform.set_ShapeLayerLineColor(handle, RGB(red, green, blue))
    End Sub

    Private Sub PointOnMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointOnMapToolStripMenuItem.Click
        dboption = 1
        AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrMapDefault
        button_pan.Enabled = True
        button_select.Enabled = True
        button_zoom_full.Enabled = True
        button_zoomin.Enabled = True
        button_zoomout.Enabled = True
        ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."
    End Sub

    Private Sub OwnFlowFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OwnFlowFileToolStripMenuItem.Click
        dboption = 2
        If OpenFileDialog_flow.ShowDialog() = DialogResult.OK Then
            Hide()
            Import_Data(OpenFileDialog_flow.FileName)
        End If
    End Sub

    Private Sub MethodToolStripMenuItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Method1ToolStripMenuItem.Click, Method2ToolStripMenuItem.Click
        methodoption = If(sender Is Method1ToolStripMenuItem, 1, 2)
        Method1ToolStripMenuItem.Checked = (methodoption = 1)
        Method2ToolStripMenuItem.Checked = (methodoption = 2)
    End Sub

    Private Sub button_zoomin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_zoomin.Click
        AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmZoomIn
    End Sub

    Private Sub button_zoomout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_zoomout.Click
        AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmZoomOut
    End Sub

    Private Sub button_pan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_pan.Click
        AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmPan
    End Sub

    Private Sub button_zoom_full_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_zoom_full.Click
        AxMap_mainform.ZoomToMaxExtents()
    End Sub

    Private Sub button_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_select.Click
        AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmSelection
        AxMap_mainform.SendMouseDown = True
    End Sub

    ''' <summary>
    ''' With the select tool, a click inside a subbasin of the two subbasin layers (handles 1 and 2)
    ''' takes the subbasin's name and looks for its model files. Without any, NodataMessage shows.
    ''' </summary>
    Private Sub AxMap_mainform_MouseDownEvent(ByVal sender As Object, ByVal e As AxMapWinGIS._DMapEvents_MouseDownEvent) Handles AxMap_mainform.MouseDownEvent
        If AxMap_mainform.CursorMode <> MapWinGIS.tkCursorMode.cmSelection Then Exit Sub
        Dim x, y As Double
        AxMap_mainform.PixelToProj(e.x, e.y, x, y)
        loadFilename = Nothing
        For handle As Integer = 1 To 2
            Dim subbasins As MapWinGIS.Shapefile = AxMap_mainform.get_Shapefile(handle)
            Dim shapeIndex As Integer = subbasins.PointInShapefile(x, y)
            If shapeIndex >= 0 Then
                loadFilename = subbasins.CellValue(0, shapeIndex)
                Exit For
            End If
        Next
        SWAT = loadFilename IsNot Nothing AndAlso IO.File.Exists(path & "GangaDat\SWAT_" & loadFilename & ".txt")
        WEAP = loadFilename IsNot Nothing AndAlso IO.File.Exists(path & "GangaDat\WEAP_" & loadFilename & ".txt")
        If SWAT Or WEAP Then
            Hide()
            ModelSelect.Show()
        Else
            NodataMessage.Show()
        End If
    End Sub

    ''' <summary>
    ''' Reads a monthly flow file: line 1 a header, line 2 the first month as MM/YYYY, then one flow
    ''' in m3/s per line, of which the first field is read (-9.9 marks a missing month). Only whole
    ''' years are kept. Then runs the flow display's calculations in order and shows it.
    ''' </summary>
    Public Sub Import_Data(ByVal filename As String)
        Dim flows As New List(Of Single)
        Dim firstMonth As Date
        Try
            Dim firstFields = IO.File.ReadAllLines(filename).Select(Function(line) line.Split(CType(Nothing, Char()), StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()).ToList()
            firstMonth = Date.ParseExact(firstFields(1), "MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            For Each field As String In firstFields.Skip(2).Where(Function(f) f IsNot Nothing)
                flows.Add(Single.Parse(field, Globalization.CultureInfo.InvariantCulture))
            Next
        Catch ex As Exception
            flows.Clear()
        End Try
        If flows.Count < 12 Then
            MsgBox("The file " & filename & " cannot be read as a monthly flow series. It needs a header line, the first month as MM/YYYY and at least 12 monthly flows in m3/s, one per line.", MsgBoxStyle.Critical, "FLOW FILE NOT READ")
            If dboption = 2 Then Show()
            Exit Sub
        End If

        noElements = 12 * (flows.Count \ 12)
        ReDim DischargeSingle(noElements - 1)
        ReDim month(noElements - 1)
        For i As Integer = 0 To noElements - 1
            DischargeSingle(i) = flows(i)
            month(i) = firstMonth.AddMonths(i).ToString("yyyyMM")
        Next
        Max = DischargeSingle.Max()

        ' A display already open holds the previous series, so a new one is made.
        If Displayflow.Visible Then Displayflow.Close()
        Displayflow.FDCcalculate()
        Displayflow.PanelTSlength()
        Displayflow.PanelAnTSlength()
        Displayflow.panelFDClength()
        Displayflow.AnnualTS()
        Displayflow.Seasonal_Variation()
        Displayflow.Statistics()
        Displayflow.CV()
        Displayflow.FDCplotPoints()
        Displayflow.Show()
    End Sub

    ''' <summary>
    ''' Runs before Lateral_FDC1 shows: the class curves of the chosen method and their % MAR.
    ''' </summary>
    Public Sub Displayflow_Precalculate()
        If methodoption = 2 Then
            Lateral_FDC1.seventeen_Points()
            Lateral_FDC1.ConverttoNormalDischarges()
        ElseIf methodoption = 1 Then
            Lateral_FDC1.seventeenpoints1()
        End If
        Lateral_FDC1.PercentMAR()
    End Sub
End Class
