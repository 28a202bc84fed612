' Stand-in for the MapWinGIS library (an ActiveX map control that no registry serves): only the
' members the program calls. Shapefiles are read through NetTopologySuite.IO.Esri.Shapefile.
Imports NetTopologySuite.Geometries

Namespace MapWinGIS

    Public Enum tkCursor
        crsrMapDefault = 0
        crsrNo = 6
    End Enum

    Public Enum tkCursorMode
        cmZoomIn = 0
        cmZoomOut = 1
        cmPan = 2
        cmSelection = 3
        cmNone = 4
    End Enum

    ''' <summary>
    ''' A shapefile held in memory: its shapes, and the attribute values of each shape in the order
    ''' of the .dbf fields.
    ''' </summary>
    Public Class Shapefile
        Private ReadOnly shapes As New List(Of Geometry)
        Private ReadOnly values As New List(Of IReadOnlyList(Of Object))
        Friend Bounds As New Envelope()

        ''' <summary>Reads the .shp, .shx and .dbf; False when they can't be read.</summary>
        Public Function Open(ByVal ShapefileName As String) As Boolean
            Try
                Using reader = NetTopologySuite.IO.Esri.Shapefile.OpenRead(ShapefileName)
                    While reader.Read()
                        shapes.Add(reader.Geometry)
                        values.Add(reader.Fields.GetValues())
                        Bounds.ExpandToInclude(reader.Geometry.EnvelopeInternal)
                    End While
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Index of the first shape that holds the point, or -1.</summary>
        Public Function PointInShapefile(ByVal x As Double, ByVal y As Double) As Integer
            Dim pt As New Point(x, y)
            Return shapes.FindIndex(Function(shp) shp.Covers(pt))
        End Function

        Public Function CellValue(ByVal FieldIndex As Integer, ByVal ShapeIndex As Integer) As Object
            Return values(ShapeIndex)(FieldIndex)
        End Function
    End Class

End Namespace
