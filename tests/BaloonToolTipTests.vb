''' <summary>
''' Checks BaloonToolTip placement and clipping on a 600 by 400 form by asserting its bounds, child
''' control and Region. Each test builds a form through ShowOnForm, calls ShowBaloonToolTip, then
''' closes the form. Expected bounds put the bottom of a 360 by 264 tip at y and its right or left
''' edge at x.
''' </summary>
Public Class BaloonToolTipTests

    Private Function ShowOnForm(ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal pointingRight As Boolean) As BaloonToolTip.BaloonToolTip
        Dim frm As New Form
        frm.ClientSize = New Size(600, 400)
        Dim tip As New BaloonToolTip.BaloonToolTip
        frm.Controls.Add(tip)
        frm.Show()
        tip.ShowBaloonToolTip(text, x, y, pointingRight)
        ' DoEvents runs queued window messages so layout and painting settle before the
        ' assertions.
        Application.DoEvents()
        Return tip
    End Function

    <Fact>
    Public Sub ShowPointingRightPutsRightEdgeAtX()
        Dim tip = ShowOnForm("Hello tip", 400, 300, True)
        ' Pointing right at 400, 300 gives a left edge of 400 minus 360 = 40 and a top of 300
        ' minus 264 = 36.
        Assert.Equal(New Rectangle(40, 36, 360, 264), tip.Bounds)
        Assert.Equal(New Rectangle(0, 0, 200, 120), tip.Controls(0).Bounds)
        Assert.Equal(tip.BackColor, tip.Controls(0).BackColor)
        Assert.Equal(tip.ForeColor, tip.Controls(0).ForeColor)
        Assert.True(tip.Visible)
        Assert.Equal("Hello tip", tip.BaloonText)
        Assert.True(tip.BaloonPointsRight)
        Assert.Equal(400, tip.BaloonXPos)
        Assert.Equal(300, tip.BaloonYPos)
        tip.FindForm().Close()
    End Sub

    <Fact>
    Public Sub ShowPointingLeftPutsLeftEdgeAtX()
        Dim tip = ShowOnForm("", 100, 300, False)
        ' Pointing left keeps the left edge at x.
        Assert.Equal(New Rectangle(100, 36, 360, 264), tip.Bounds)
        Assert.Equal(158, tip.Controls(0).Left)
        Assert.Equal("", tip.BaloonText)
        Assert.False(tip.BaloonPointsRight)
        tip.FindForm().Close()
    End Sub

    <Fact>
    Public Sub RepaintRestoresSizeAndClipsToBalloon()
        Dim tip = ShowOnForm("Right", 400, 300, True)
        tip.Size = New Size(50, 50)
        ' Refreshing after shrinking checks that painting restores the 360 by 264 size.
        tip.Refresh()
        Assert.Equal(New Size(360, 264), tip.Size)
        Assert.True(tip.Region.IsVisible(20, 60))
        Assert.True(tip.Region.IsVisible(190, 60))
        Assert.False(tip.Region.IsVisible(250, 60))
        Assert.Equal("Right", tip.Controls(0).Text)

        tip.ShowBaloonToolTip("Left", 100, 300, False)
        tip.Refresh()
        Assert.True(tip.Region.IsVisible(170, 60))
        Assert.True(tip.Region.IsVisible(350, 60))
        ' Pointing left, the point at x 100 falls outside the Region, while 170 and 350 lie
        ' inside.
        Assert.False(tip.Region.IsVisible(100, 60))
        Assert.Equal("Left", tip.BaloonText)
        tip.FindForm().Close()
    End Sub

End Class
