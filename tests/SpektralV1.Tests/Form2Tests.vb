Imports System.Reflection
Imports Spektral_V1

' Drives Form2 as Module1.Main shows it; the mouse reaches GMapControl1 through its own handlers.
Public Class Form2Tests

    ''' <summary>
    ''' Calls Control's protected handler, such as OnMouseDown, by reflection on GMapControl1, so
    ''' the control's overrides run as if Windows Forms had sent the event. The delta only counts
    ''' for OnMouseWheel.
    ''' </summary>
    Private Shared Sub Mouse(form As Form2, handler As String, button As MouseButtons, x As Integer, y As Integer, Optional delta As Integer = 0)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.GMapControl1,
            {New MouseEventArgs(button, 1, x, y, delta)})
    End Sub

    ''' <summary>
    ''' Presses at (300, 150), moves once by dx, dy and releases there, so the whole drag reaches
    ''' OnMouseMove as a single step.
    ''' </summary>
    Private Shared Sub Drag(form As Form2, button As MouseButtons, dx As Integer, dy As Integer)
        Mouse(form, "OnMouseDown", button, 300, 150)
        Mouse(form, "OnMouseMove", button, 300 + dx, 150 + dy)
        Mouse(form, "OnMouseUp", button, 300 + dx, 150 + dy)
    End Sub

    <Fact>
    Public Sub OpeningShowsTheStartingCentreAtZoom5()
        Using form As New Form2()
            form.Show()
            Assert.Equal("39.342873", form.TextBox1.Text)
            Assert.Equal("34.91276", form.TextBox2.Text)
            Assert.Equal(5.0, form.GMapControl1.Zoom)
        End Using
    End Sub

    <Fact>
    Public Sub MiddleButtonDragMovesTheCentreAndLeftButtonDoesNot()
        Using form As New Form2()
            form.Show()
            Drag(form, MouseButtons.Middle, -100, 50)
            ' At zoom 5 the world is 256 * 2^5 = 8192 pixels wide. A drag of -100 in x gives
            ' Offset(300 - 200) = +100 pixels, so the centre moves east by 100 * 360 / 8192, about
            ' 4.39 degrees.
            Assert.Equal(34.91276 + 100 * 360 / 8192, form.GMapControl1.Position.Lng, 9)
            ' The drag of +50 in y gives Offset(dy = -50), a smaller Mercator y, so the latitude
            ' rises by an amount the test does not pin down.
            Assert.True(form.GMapControl1.Position.Lat > 39.342873)
            Assert.Equal(CStr(form.GMapControl1.Position.Lat), form.TextBox1.Text)
            Assert.Equal(CStr(form.GMapControl1.Position.Lng), form.TextBox2.Text)
            Dim shown = {form.TextBox1.Text, form.TextBox2.Text}
            ' The test expects a left-button drag to move nothing, so the form must not set
            ' DragButton to Left.
            Drag(form, MouseButtons.Left, 100, 100)
            Assert.Equal(shown, {form.TextBox1.Text, form.TextBox2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub AktarHandsTheShownCentreToModule1AndCloses()
        Using form As New Form2()
            form.Show()
            Drag(form, MouseButtons.Middle, 40, -30)
            Dim shown = {form.TextBox1.Text, form.TextBox2.Text}
            form.Button1.PerformClick()
            Assert.False(form.Visible)
            ' Module1.coord_x gets the latitude text and coord_y the longitude, both as Single.
            Assert.Equal(CSng(shown(0)), Module1.coord_x)
            Assert.Equal(CSng(shown(1)), Module1.coord_y)
        End Using
    End Sub

    <Fact>
    Public Sub AktarAfterAWheelZoomHandsTheNewCentre()
        Using form As New Form2()
            form.Show()
            ' A delta of 120 gives Math.Sign 1, so the zoom goes from 5 to 6. The point under
            ' (500, 100) then becomes the centre, which is why the longitude changes.
            Mouse(form, "OnMouseWheel", MouseButtons.None, 500, 100, 120)
            Dim centre = form.GMapControl1.Position
            Assert.NotEqual(34.91276, centre.Lng)
            Assert.Equal({CStr(centre.Lat), CStr(centre.Lng)}, {form.TextBox1.Text, form.TextBox2.Text})
            form.Button1.PerformClick()
            Assert.Equal(CSng(centre.Lat), Module1.coord_x)
            Assert.Equal(CSng(centre.Lng), Module1.coord_y)
        End Using
    End Sub

    <Fact>
    Public Sub MainShowsThePickerAndPrintsWhatAktarHandsOver()
        ' Uses the My.Forms default instance so that the Shown handler is attached to the form
        ' Main shows. The handler records whether it was shown modally, then clicks Button1 so
        ' Main can go on.
        Dim picker = Spektral_V1.My.MyProject.Forms.Form2
        Dim modal = False
        AddHandler picker.Shown, Sub()
                                     modal = picker.Modal
                                     picker.Button1.PerformClick()
                                 End Sub
        Dim standard = Console.Out
        Dim printed As New IO.StringWriter()
        Console.SetOut(printed)
        Module1.Main()
        ' Console.Out is restored before the asserts, so a failing assert does not leave the
        ' test's writer in place.
        Console.SetOut(standard)
        Assert.True(modal)
        ' Trim removes the line break around the printed pair.
        Assert.Equal("39.34287 34.91276", printed.ToString().Trim())
    End Sub
End Class
