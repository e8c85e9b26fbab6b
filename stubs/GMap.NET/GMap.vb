' Stand-in for GMap.NET, the map control library, which no registry here serves and whose tile
' servers can't be reached. It holds only the members TrackAlyzer uses: a Web Mercator projection
' (256-pixel tiles) with Position at the control's centre, overlays with markers and routes drawn
' on a plain background, panning, wheel zoom and marker clicks. No tiles are fetched.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace GMap.NET

    Public Structure PointLatLng
        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub

        Public Property Lat As Double
        Public Property Lng As Double
    End Structure

    Public Enum MouseWheelZoomType
        MousePositionAndCenter
    End Enum

End Namespace

Namespace GMap.NET.MapProviders

    Public MustInherit Class GMapProvider
        ''' <summary>
        ''' Only stored here; GMap.NET sends its tile requests through this proxy.
        ''' </summary>
        Public Shared Property WebProxy As System.Net.IWebProxy
    End Class

    Public Class OpenCycleMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New OpenCycleMapProvider
    End Class

    Public Class OpenStreet4UMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New OpenStreet4UMapProvider
    End Class

    Public Class GoogleMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New GoogleMapProvider
    End Class

    Public Class BingHybridMapProvider
        Inherits GMapProvider
        Public Shared ReadOnly Instance As New BingHybridMapProvider
    End Class

End Namespace

Namespace GMap.NET.WindowsForms

    Public Enum MarkerTooltipMode
        OnMouseOver
        Always
    End Enum

    Public Enum HelperLineOptions
        DontShow
    End Enum

    Public Enum ScaleModes
        [Integer]
    End Enum

    Public Class GMapToolTip
        Public Foreground As Brush = Brushes.Navy
    End Class

    Public Class GMapMarker
        Private mPosition As PointLatLng
        Private mVisible As Boolean = True

        Public Sub New(pos As PointLatLng)
            mPosition = pos
        End Sub

        Public Property Position As PointLatLng
            Get
                Return mPosition
            End Get
            Set(value As PointLatLng)
                mPosition = value
                Changed()
            End Set
        End Property

        Public Property IsVisible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Changed()
            End Set
        End Property

        Public Property ToolTipText As String
        Public Property ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        Public Property Tag As Object
        Public Property ToolTip As New GMapToolTip
        Public Property Overlay As GMapOverlay

        Private Sub Changed()
            If Overlay IsNot Nothing Then Overlay.Repaint()
        End Sub

        ''' <summary>Draws the marker centred on pt.</summary>
        Protected Friend Overridable Sub Render(g As Graphics, pt As Point)
            g.FillEllipse(Brushes.Blue, pt.X - 4, pt.Y - 4, 8, 8)
        End Sub
    End Class

    Public Class GMapRoute
        Public ReadOnly Points As List(Of PointLatLng)
        Public ReadOnly Name As String
        Public Stroke As New Pen(Color.MidnightBlue, 3)

        Public Sub New(points As List(Of PointLatLng), name As String)
            Me.Points = New List(Of PointLatLng)(points)
            Me.Name = name
        End Sub
    End Class

    Public Class GMapMarkerCollection
        Inherits Collection(Of GMapMarker)
        Private ReadOnly mOverlay As GMapOverlay

        Public Sub New(overlay As GMapOverlay)
            mOverlay = overlay
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GMapMarker)
            item.Overlay = mOverlay
            MyBase.InsertItem(index, item)
            mOverlay.Repaint()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mOverlay.Repaint()
        End Sub
    End Class

    Public Class GMapOverlay
        Private mVisible As Boolean = True
        Public ReadOnly Id As String
        Public ReadOnly Markers As GMapMarkerCollection
        Public ReadOnly Routes As New List(Of GMapRoute)
        Friend Control As GMapControl

        Public Sub New(id As String)
            Me.Id = id
            Markers = New GMapMarkerCollection(Me)
        End Sub

        Public Property IsVisibile As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                Repaint()
            End Set
        End Property

        Friend Sub Repaint()
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub
    End Class

    Public Class GMapOverlayCollection
        Inherits Collection(Of GMapOverlay)
        Private ReadOnly mControl As GMapControl

        Public Sub New(control As GMapControl)
            mControl = control
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GMapOverlay)
            item.Control = mControl
            MyBase.InsertItem(index, item)
            mControl.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mControl.Invalidate()
        End Sub
    End Class

    Public Class GMapControl
        Inherits UserControl

        Private Const TileSize As Double = 256
        Private Const MaxLat As Double = 85.05112878
        Private mPosition As PointLatLng
        Private mZoom As Double
        Private mDragStart As Point
        Private mDragging As Boolean
        Private mMouse As Point

        Public ReadOnly Overlays As GMapOverlayCollection

        Public Event OnMarkerClick(item As GMapMarker, e As MouseEventArgs)

        Public Sub New()
            Overlays = New GMapOverlayCollection(Me)
            DoubleBuffered = True
            MaxZoom = 17
            MinZoom = 2
        End Sub

        ''' <summary>
        ''' Bearing, GrayScaleMode and NegativeMode are only stored, and Render ignores them, while
        ''' GMap.NET rotates the map by Bearing and recolours its tiles for the two modes.
        ''' </summary>
        Public Property Bearing As Single
        Public Property CanDragMap As Boolean = True
        Public Property EmptyTileColor As Color
        Public Property GrayScaleMode As Boolean
        Public Property HelperLineOption As HelperLineOptions
        Public Property LevelsKeepInMemmory As Integer
        ''' <summary>
        ''' MarkersEnabled and RoutesEnabled are never read by Render here, so markers and routes
        ''' draw regardless, whereas in GMap.NET setting either to False hides them.
        ''' </summary>
        Public Property MarkersEnabled As Boolean = True
        Public Property MaxZoom As Integer
        Public Property MinZoom As Integer
        Public Property MouseWheelZoomType As MouseWheelZoomType
        Public Property NegativeMode As Boolean
        Public Property PolygonsEnabled As Boolean
        Public Property RetryLoadTile As Integer
        Public Property RoutesEnabled As Boolean = True
        Public Property ScaleMode As ScaleModes
        Public Property SelectedAreaFillColor As Color
        Public Property ShowTileGridLines As Boolean
        ''' <summary>
        ''' CacheLocation and MapProvider are only stored here. In GMap.NET the first sets the tile
        ''' cache folder, and the second changes the tile source and reloads the map.
        ''' </summary>
        Public Property CacheLocation As String
        Public Property MapProvider As MapProviders.GMapProvider

        Public Property Position As PointLatLng
            Get
                Return mPosition
            End Get
            Set(value As PointLatLng)
                mPosition = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept between MinZoom and MaxZoom.</summary>
        Public Property Zoom As Double
            Get
                Return mZoom
            End Get
            Set(value As Double)
                mZoom = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property MapSize As Double
            Get
                Return TileSize * Math.Pow(2, mZoom)
            End Get
        End Property

        Private Structure WorldPoint
            Public X, Y As Double
        End Structure

        ''' <summary>Web Mercator: the world pixel of a coordinate at the current zoom.</summary>
        Private Function ToWorld(p As PointLatLng) As WorldPoint
            Dim lat As Double = Math.Max(-MaxLat, Math.Min(MaxLat, p.Lat))
            Dim s As Double = Math.Sin(lat * Math.PI / 180)
            Dim x As Double = (p.Lng + 180) / 360 * MapSize
            Dim y As Double = (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * MapSize
            Return New WorldPoint With {.X = x, .Y = y}
        End Function

        Private Function FromWorld(x As Double, y As Double) As PointLatLng
            Dim lng As Double = x / MapSize * 360 - 180
            Dim n As Double = Math.PI - 2 * Math.PI * y / MapSize
            Dim lat As Double = 180 / Math.PI * Math.Atan(Math.Sinh(n))
            Return New PointLatLng(lat, lng)
        End Function

        Public Function FromLocalToLatLng(x As Integer, y As Integer) As PointLatLng
            Dim c As WorldPoint = ToWorld(mPosition)
            Return FromWorld(c.X + (x - Width / 2), c.Y + (y - Height / 2))
        End Function

        Private Function FromLatLngToLocal(p As PointLatLng) As Point
            Dim c As WorldPoint = ToWorld(mPosition)
            Dim w As WorldPoint = ToWorld(p)
            Return New Point(CInt(w.X - c.X + Width / 2), CInt(w.Y - c.Y + Height / 2))
        End Function

        ''' <summary>Centres on the route's bounds with the largest zoom that shows all of it.</summary>
        Public Sub ZoomAndCenterRoute(route As GMapRoute)
            If route Is Nothing OrElse route.Points.Count = 0 Then Exit Sub
            Dim minLat As Double = Double.MaxValue, maxLat As Double = Double.MinValue
            Dim minLng As Double = Double.MaxValue, maxLng As Double = Double.MinValue
            For Each p As PointLatLng In route.Points
                minLat = Math.Min(minLat, p.Lat) : maxLat = Math.Max(maxLat, p.Lat)
                minLng = Math.Min(minLng, p.Lng) : maxLng = Math.Max(maxLng, p.Lng)
            Next
            Dim z As Integer
            For z = MaxZoom To MinZoom Step -1
                mZoom = z
                Dim a As WorldPoint = ToWorld(New PointLatLng(maxLat, minLng))
                Dim b As WorldPoint = ToWorld(New PointLatLng(minLat, maxLng))
                If b.X - a.X <= Width AndAlso b.Y - a.Y <= Height Then Exit For
            Next
            mZoom = Math.Max(z, MinZoom)
            Dim tl As WorldPoint = ToWorld(New PointLatLng(maxLat, minLng))
            Dim br As WorldPoint = ToWorld(New PointLatLng(minLat, maxLng))
            Position = FromWorld((tl.X + br.X) / 2, (tl.Y + br.Y) / 2)
        End Sub

        Public Function ToImage() As Image
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                Render(g)
            End Using
            Return bmp
        End Function

        Private Sub Render(g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(Color.FromArgb(236, 236, 228))
            For Each o As GMapOverlay In Overlays
                If Not o.IsVisibile Then Continue For
                For Each r As GMapRoute In o.Routes
                    If r.Points.Count < 2 Then Continue For
                    Dim pts As New List(Of Point)
                    For Each p As PointLatLng In r.Points
                        pts.Add(FromLatLngToLocal(p))
                    Next
                    g.DrawLines(r.Stroke, pts.ToArray())
                Next
            Next
            For Each o As GMapOverlay In Overlays
                If Not o.IsVisibile Then Continue For
                For Each m As GMapMarker In o.Markers
                    If Not m.IsVisible Then Continue For
                    Dim pt As Point = FromLatLngToLocal(m.Position)
                    m.Render(g, pt)
                    Dim showTip As Boolean = m.ToolTipMode = MarkerTooltipMode.Always OrElse
                        (Math.Abs(mMouse.X - pt.X) <= 8 AndAlso Math.Abs(mMouse.Y - pt.Y) <= 8)
                    If showTip AndAlso Not String.IsNullOrEmpty(m.ToolTipText) Then
                        ' The tooltip is plain text beside the marker, whereas GMap.NET draws it
                        ' inside a filled, outlined box.
                        g.DrawString(m.ToolTipText, Font, m.ToolTip.Foreground, pt.X + 10, pt.Y - 10)
                    End If
                Next
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Render(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            mDragStart = e.Location
            ' Dragging here starts with the left button. GMap.NET drags with the button in its
            ' DragButton field, which defaults to the right one.
            mDragging = e.Button = MouseButtons.Left AndAlso CanDragMap
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            mMouse = e.Location
            If mDragging AndAlso e.Button = MouseButtons.Left Then
                Dim c As WorldPoint = ToWorld(mPosition)
                mPosition = FromWorld(c.X - (e.X - mDragStart.X), c.Y - (e.Y - mDragStart.Y))
                mDragStart = e.Location
            End If
            Invalidate()
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            mDragging = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            ' Zooms by one level about the current centre and ignores MouseWheelZoomType. In
            ' GMap.NET, MousePositionAndCenter zooms toward the mouse position and centres the map
            ' there.
            Zoom = mZoom + Math.Sign(e.Delta)
            MyBase.OnMouseWheel(e)
        End Sub

        ''' <summary>A click on a visible marker raises OnMarkerClick before the usual MouseClick.</summary>
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            For i As Integer = Overlays.Count - 1 To 0 Step -1
                If Not Overlays(i).IsVisibile Then Continue For
                For Each m As GMapMarker In Overlays(i).Markers
                    Dim pt As Point = FromLatLngToLocal(m.Position)
                    ' A hit is any click within 8 pixels of the marker's point, whatever its drawn
                    ' size, whereas GMap.NET tests the marker's own drawn area.
                    If m.IsVisible AndAlso Math.Abs(e.X - pt.X) <= 8 AndAlso Math.Abs(e.Y - pt.Y) <= 8 Then
                        RaiseEvent OnMarkerClick(m, e)
                        MyBase.OnMouseClick(e)
                        Exit Sub
                    End If
                Next
            Next
            MyBase.OnMouseClick(e)
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.Markers

    Public Enum GMarkerGoogleType
        arrow = 1
        blue_dot = 3
        blue_pushpin = 4
        blue_small = 5
        green_pushpin = 9
        purple_small = 19
        red = 21
        black_small = 29
    End Enum

    Public Class GMarkerGoogle
        Inherits GMapMarker
        Private ReadOnly mType As GMarkerGoogleType
        Private ReadOnly mBitmap As Bitmap

        Public Sub New(p As PointLatLng, type As GMarkerGoogleType)
            MyBase.New(p)
            mType = type
        End Sub

        Public Sub New(p As PointLatLng, bitmap As Bitmap)
            MyBase.New(p)
            mBitmap = bitmap
        End Sub

        Protected Friend Overrides Sub Render(g As Graphics, pt As Point)
            If mBitmap IsNot Nothing Then
                g.DrawImage(mBitmap, pt.X - mBitmap.Width \ 2, pt.Y - mBitmap.Height \ 2)
                Exit Sub
            End If
            ' Without a bitmap, a coloured circle stands in for the type, whereas GMap.NET draws
            ' that type's Google pin image instead.
            Dim name As String = mType.ToString()
            Dim col As Color = Color.Red
            If name.StartsWith("blue") Then col = Color.Blue
            If name.StartsWith("green") Then col = Color.Green
            If name.StartsWith("purple") Then col = Color.Purple
            If name.StartsWith("black") Then col = Color.Black
            If name = "arrow" Then col = Color.DarkOrange
            Dim r As Integer = If(name.EndsWith("small") OrElse name.EndsWith("dot"), 4, 6)
            Using b As New SolidBrush(col)
                g.FillEllipse(b, pt.X - r, pt.Y - r, 2 * r, 2 * r)
            End Using
            g.DrawEllipse(Pens.White, pt.X - r, pt.Y - r, 2 * r, 2 * r)
        End Sub
    End Class

End Namespace
