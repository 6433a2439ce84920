''' <summary>
''' Checks ColorWheel's hue, saturation and brightness picking, drawing each call through a Graphics
''' made from one bitmap; xUnit builds a new instance for each test, so the wheel and heard start
''' fresh every time. The handler added in the constructor keeps the last SelectionChangedEventArgs,
''' which the tests read after UpdateSelection. A click at (90, 50) lies 40 of 50 px from the
''' centre, so saturation is 0.8 × 255 = 204, and red stays 255 while green and blue fall to 255 ×
''' 0.2 = 51. A quarter turn is 255 / 4, rounded to 64. On the bar, y 60 leaves 40% of 255, which is
''' 102, and a drag down to y 500 stays on the bar at brightness 0.
''' </summary>
Public Class ColorWheelTests

    ' The wheel is 100 px wide around (50, 50); the brightness bar runs from y 0 (full) to 100.
    Private ReadOnly wheel As New ColorWheel(New Rectangle(0, 0, 100, 100), New Rectangle(120, 0, 10, 100), New Rectangle(0, 110, 30, 20))
    Private ReadOnly surface As New Bitmap(140, 140)
    Private heard As SelectionChangedEventArgs

    Public Sub New()
        wheel.AddColorChangedHandler(Sub(sender, e) heard = e)
    End Sub

    <Fact>
    Public Sub A_colour_set_is_read_back()
        Using g As Graphics = Graphics.FromImage(surface)
            wheel.SetRgbValue(g, New ColorConverter.RgbColor(0, 255, 0))
        End Using
        Assert.Equal(Color.FromArgb(0, 255, 0), wheel.GetSelectedColor())
    End Sub

    <Fact>
    Public Sub A_click_on_the_wheel_picks_hue_and_saturation_and_is_heard()
        Using g As Graphics = Graphics.FromImage(surface)
            wheel.SetHsvValue(g, New ColorConverter.HsvColor(0, 0, 255))
            wheel.UpdateSelection(g, New Point(90, 50))
        End Using
        ' Right of the centre is hue 0; 40 of 50 px out is 80% saturation.
        Assert.Equal(0, heard.HsvValue.Hue)
        Assert.Equal(204, heard.HsvValue.Saturation)
        Assert.Equal(Color.FromArgb(255, 51, 51), wheel.GetSelectedColor())

        Using g As Graphics = Graphics.FromImage(surface)
            ' A drag past the rim keeps full saturation; straight up is a quarter turn.
            wheel.UpdateSelection(g, New Point(50, -30))
        End Using
        Assert.Equal(64, heard.HsvValue.Hue)
        Assert.Equal(255, heard.HsvValue.Saturation)
    End Sub

    <Fact>
    Public Sub The_brightness_bar_sets_brightness_a_drag_stays_on_it_and_a_click_outside_changes_nothing()
        Using g As Graphics = Graphics.FromImage(surface)
            wheel.SetRgbValue(g, New ColorConverter.RgbColor(255, 0, 0))
            wheel.UpdateSelection(g, New Point(125, 60))
            Assert.Equal(102, heard.HsvValue.Brightness)
            Assert.Equal(Color.FromArgb(102, 0, 0), wheel.GetSelectedColor())
            wheel.UpdateSelection(g, New Point(50, 500))
            Assert.Equal(0, heard.HsvValue.Brightness)
            Assert.Equal(0, heard.HsvValue.Hue)

            wheel.ResetDragMode()
            heard = Nothing
            wheel.UpdateSelection(g, New Point(125, -20))
        End Using
        Assert.Equal(0, heard.HsvValue.Brightness)
        Assert.Equal(Color.Black.ToArgb(), wheel.GetSelectedColor().ToArgb())
    End Sub

    <Fact>
    Public Sub FromHsl_gives_an_opaque_colour_up_to_full_saturation()
        Assert.Equal(Color.FromArgb(255, 0, 0), HslColor.FromHsl(0, 120, 240))
    End Sub

End Class
