' Shows a Google map centred on a fixed start point and keeps x, y and two text boxes in step with
' the map centre as it moves. Button1 copies that centre, latitude then longitude, into the shared
' coord_x and coord_y and closes, so Main can read them once ShowDialog returns.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms

Public Class Form2
    Dim x As Double
    Dim y As Double


    ''' <summary>
    ''' If the map was never moved, this copies the starting centre set at load.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        coord_x = x
        coord_y = y
        Me.Close()
    End Sub


    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.icon
        GMapControl1.DragButton = System.Windows.Forms.MouseButtons.Middle
        GMapControl1.MapProvider = GMap.NET.MapProviders.GMapProviders.GoogleMap
        GMapControl1.Position = New PointLatLng(39.342873, 34.91276)
        GMapControl1.MinZoom = 5
        GMapControl1.MaxZoom = 50
        GMapControl1.Zoom = 5
        x = GMapControl1.Position.Lat
        y = GMapControl1.Position.Lng
        TextBox1.Text = x
        TextBox2.Text = y
    End Sub

    ''' <summary>
    ''' One handler serves both drag and position-change events, so any centre change refreshes x, y
    ''' and both text boxes.
    ''' </summary>
    Private Sub GMapControl1_OnMapDrag() Handles GMapControl1.OnMapDrag, GMapControl1.OnPositionChanged
        x = GMapControl1.Position.Lat
        y = GMapControl1.Position.Lng
        TextBox1.Text = x
        TextBox2.Text = y
    End Sub

End Class
