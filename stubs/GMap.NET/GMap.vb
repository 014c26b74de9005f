' Stand-in for GMap.NET's Windows Forms map control, written from this program's calls to it.
' It keeps the centre and zoom, drags and zooms in Web Mercator with 256-pixel tiles,
' and fetches no tiles: the map area is filled with EmptyTileColor.
Imports GMap.NET.MapProviders

Namespace GMap.NET

    Public Structure PointLatLng
        Public Property Lat As Double
        Public Property Lng As Double

        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub
    End Structure

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
    End Enum

End Namespace

Namespace GMap.NET.MapProviders

    ' The tile server can't be reached from here: a provider that fetches nothing.
    Public Class GMapProvider
    End Class

    Public Class GMapProviders
        Public Shared ReadOnly GoogleMap As New GMapProvider()
    End Class

End Namespace

Namespace GMap.NET.WindowsForms

    Public Enum HelperLineOptions
        DontShow
    End Enum

    Public Enum ScaleModes
        [Integer]
    End Enum

    Public Class GMapControl
        Inherits UserControl

        Public Event OnMapDrag()
        Public Event OnPositionChanged(point As PointLatLng)

        ''' <summary>
        ''' Bearing, GrayScaleMode and NegativeMode are only stored here, and nothing reads them,
        ''' whereas in GMap.NET they rotate the map or recolour its tiles.
        ''' </summary>
        Public Property Bearing As Single
        Public Property CanDragMap As Boolean
        Public Property DragButton As MouseButtons
        Public Property EmptyTileColor As Color
        Public Property GrayScaleMode As Boolean
        Public Property HelperLineOption As HelperLineOptions
        Public Property LevelsKeepInMemory As Integer
        Public Property MapProvider As GMapProvider
        Public Property MarkersEnabled As Boolean
        Public Property MaxZoom As Integer
        Public Property MinZoom As Integer
        Public Property MouseWheelZoomEnabled As Boolean
        Public Property MouseWheelZoomType As MouseWheelZoomType
        Public Property NegativeMode As Boolean
        Public Property PolygonsEnabled As Boolean
        Public Property RetryLoadTile As Integer
        Public Property RoutesEnabled As Boolean
        Public Property ScaleMode As ScaleModes
        Public Property SelectedAreaFillColor As Color
        Public Property ShowTileGridLines As Boolean

        Private _position As PointLatLng
        Private _zoom As Double
        Private dragging As Boolean
        Private dragFrom As Point

        ' Every change of the centre, by drag, wheel or code, raises OnPositionChanged.
        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                RaiseEvent OnPositionChanged(value)
            End Set
        End Property

        ' A level outside MinZoom..MaxZoom does not take.
        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                If value >= MinZoom AndAlso value <= MaxZoom Then _zoom = value
            End Set
        End Property

        ' The point dx, dy pixels from the centre at the current zoom; the world is 256 * 2^Zoom pixels wide.
        Private Function Offset(dx As Double, dy As Double) As PointLatLng
            Dim w = 256 * Math.Pow(2, Zoom)
            Dim s = Math.Sin(Position.Lat * Math.PI / 180)
            Dim x = (Position.Lng + 180) / 360 * w + dx
            Dim y = (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * w + dy
            Return New PointLatLng(90 - 360 * Math.Atan(Math.Exp((y / w - 0.5) * 2 * Math.PI)) / Math.PI, x / w * 360 - 180)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If CanDragMap AndAlso e.Button = DragButton Then
                dragging = True
                dragFrom = e.Location
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragging Then
                Position = Offset(dragFrom.X - e.X, dragFrom.Y - e.Y)
                dragFrom = e.Location
                RaiseEvent OnMapDrag()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button = DragButton Then dragging = False
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not MouseWheelZoomEnabled Then Return
            Dim underMouse = Offset(e.X - Width / 2, e.Y - Height / 2)
            Dim before = Zoom
            Zoom += Math.Sign(e.Delta)
            If Zoom <> before AndAlso MouseWheelZoomType = MouseWheelZoomType.MousePositionAndCenter Then Position = underMouse
        End Sub

        ''' <summary>
        ''' MyBase.OnPaint is not called, so no Paint handlers run and no markers, routes or
        ''' polygons are drawn, unlike GMap.NET, which draws its overlays on top of the tiles.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(EmptyTileColor)
        End Sub
    End Class

End Namespace
