' Stand-in for the MapWinGIS ActiveX map control (AxMap), which no registry serves: only the
' members the program calls. A plain control that keeps its layers, their visibility and colours,
' the extents and the cursor settings, and raises MouseDownEvent on a click. It draws no map.
Imports System.Windows.Forms
Imports NetTopologySuite.Geometries

Namespace AxMapWinGIS

    Public Class _DMapEvents_MouseDownEvent
        Public ReadOnly x, y As Integer

        Public Sub New(ByVal x As Integer, ByVal y As Integer)
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Delegate Sub _DMapEvents_MouseDownEventHandler(ByVal sender As Object, ByVal e As _DMapEvents_MouseDownEvent)

    Public Class AxMap
        Inherits Control

        Private Class Layer
            Public Shapefile As MapWinGIS.Shapefile
            Public Visible As Boolean
            Public FillColor, LineColor As UInteger
        End Class

        ' Layer handles count from 1, in the order the layers are added.
        Private ReadOnly layers As New List(Of Layer)
        Private extents As New Envelope()

        Public Property MapCursor As MapWinGIS.tkCursor
        Public Property CursorMode As MapWinGIS.tkCursorMode
        Public Property SendMouseDown As Boolean
        Public Property SendMouseMove As Boolean

        Public Event MouseDownEvent As _DMapEvents_MouseDownEventHandler

        Public Function AddLayer(ByVal Obj As MapWinGIS.Shapefile, ByVal Visible As Boolean) As Integer
            layers.Add(New Layer With {.Shapefile = Obj, .Visible = Visible})
            Return layers.Count
        End Function

        ''' <summary>The next layer added takes handle 1 again.</summary>
        Public Sub RemoveAllLayers()
            layers.Clear()
        End Sub

        Public Function get_Shapefile(ByVal LayerHandle As Integer) As MapWinGIS.Shapefile
            Return layers(LayerHandle - 1).Shapefile
        End Function

        Public Sub set_LayerVisible(ByVal LayerHandle As Integer, ByVal pVal As Boolean)
            layers(LayerHandle - 1).Visible = pVal
        End Sub

        Public Sub set_ShapeLayerFillColor(ByVal LayerHandle As Integer, ByVal pVal As UInteger)
            layers(LayerHandle - 1).FillColor = pVal
        End Sub

        Public Sub set_ShapeLayerLineColor(ByVal LayerHandle As Integer, ByVal pVal As UInteger)
            layers(LayerHandle - 1).LineColor = pVal
        End Sub

        ''' <summary>The extents become the bounds of all layers.</summary>
        Public Sub ZoomToMaxExtents()
            extents = New Envelope()
            For Each l In layers
                extents.ExpandToInclude(l.Shapefile.Bounds)
            Next
        End Sub

        ''' <summary>
        ''' The extents are fitted into the control at one scale for both axes and centred. Example:
        ''' extents 2 x 2 degrees in a 400 x 200 control give 0.01 degree a pixel, and pixel (200,
        ''' 100) is the centre of the extents.
        ''' </summary>
        Public Sub PixelToProj(ByVal pixelX As Double, ByVal pixelY As Double, ByRef projX As Double, ByRef projY As Double)
            Dim scale As Double = Math.Max(extents.Width / Width, extents.Height / Height)
            projX = extents.Centre.X + (pixelX - Width / 2) * scale
            projY = extents.Centre.Y - (pixelY - Height / 2) * scale
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If SendMouseDown Then RaiseEvent MouseDownEvent(Me, New _DMapEvents_MouseDownEvent(e.X, e.Y))
        End Sub
    End Class

End Namespace
