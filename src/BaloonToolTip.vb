' A tooltip-style control that places itself so its bottom edge sits at a given point and clips
' its visible area to the label rectangle. ShowBaloonToolTip stores the text, point and direction
' in fields, moves the control and its label, and shows it. The Paint handler reads the same
' fields to rebuild the clipping region and reapply the label's size and text. Both paths first
' restore the size captured at construction.
Option Explicit On 
Option Strict On

Imports System.Drawing.Drawing2D
Partial Public Class BaloonToolTip

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Captured after InitializeComponent so the designer size is what Paint and
        ' ShowBaloonToolTip restore on every call.
        c_MeHeight = Me.Height
        c_MeWidth = Me.Width
    End Sub

#Region "Private and Public Variables and Constants"
    Private mText As String
    Private mXPos As Integer
    Private mYPos As Integer
    Private mPointsRight As Boolean = True
    Private c_MeHeight As Integer
    Private c_MeWidth As Integer
    Private Const c_lblWidth As Integer = 200
    Private Const c_lblHeight As Integer = 120
#End Region

#Region "Events"
    Private Sub BaloonToolTip_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.Height = c_MeHeight
        Me.Width = c_MeWidth
        Dim gpth As New GraphicsPath
        If (mPointsRight = True) Then
            ' The bottom-edge points at 170 and 70 are collinear with the corners, so the region
            ' is a plain 200 by 120 rectangle from the control's origin.
            Dim pnts() As Point = _
            {New Point(0, 0), _
            New Point(c_lblWidth, 0), _
            New Point(c_lblWidth, c_lblHeight), _
            New Point(170, c_lblHeight), _
            New Point(70, c_lblHeight), _
            New Point(0, c_lblHeight)}
            gpth.AddPolygon(pnts)
        Else
            ' Offset by the label's Left so the region covers the label, which ShowBaloonToolTip
            ' places against the right edge.
            Dim pnts() As Point = _
            {New Point(lblBaloonTip.Left + c_lblWidth, 0), _
            New Point(lblBaloonTip.Left, 0), _
            New Point(lblBaloonTip.Left, c_lblHeight), _
            New Point(lblBaloonTip.Left + 30, c_lblHeight), _
            New Point(lblBaloonTip.Left + 130, c_lblHeight), _
            New Point(lblBaloonTip.Left + c_lblWidth, c_lblHeight)}

            gpth.AddPolygon(pnts)
        End If
        Me.Region = New Region(gpth)
        gpth.Dispose()
        lblBaloonTip.Height = c_lblHeight
        lblBaloonTip.Width = c_lblWidth
        lblBaloonTip.Text = mText
    End Sub


#End Region


#Region "Member Functions"

    Public Sub ShowBaloonToolTip( _
    ByVal strText As String, _
    ByVal xPos As Integer, _
    ByVal yPos As Integer, _
    ByVal PointingRight As Boolean)

        mText = strText
        mXPos = xPos
        mYPos = yPos
        mPointsRight = PointingRight

        Me.Height = c_MeHeight
        Me.Width = c_MeWidth
        ' The bottom edge lands on yPos; with yPos 500 and height 130, Top becomes 370.
        Me.Top = mYPos - Me.Height

        If (mPointsRight = True) Then
            ' The right edge lands on xPos; otherwise the left edge does.
            Me.Left = mXPos - Me.Width
            lblBaloonTip.Top = 0
            lblBaloonTip.Left = 0
        Else
            Me.Left = mXPos
            lblBaloonTip.Top = 0
            ' Leaves 2 pixels between the label's right side and the control's edge.
            lblBaloonTip.Left = Me.Width - c_lblWidth - 2
        End If
        lblBaloonTip.Height = c_lblHeight
        lblBaloonTip.Width = c_lblWidth
        lblBaloonTip.BackColor = Me.BackColor
        lblBaloonTip.ForeColor = Me.ForeColor
        lblBaloonTip.Text = strText
        Me.Visible = True

    End Sub

#End Region

#Region "Properties"
    Public ReadOnly Property BaloonText() As String
        Get
            ' Paint resets the label to mText, so this matches the last text shown.
            Return lblBaloonTip.Text
        End Get
    End Property

    Public ReadOnly Property BaloonPointsRight() As Boolean
        Get
            Return mPointsRight
        End Get
    End Property

    Public ReadOnly Property BaloonXPos() As Integer
        Get
            Return mXPos
        End Get
    End Property

    Public ReadOnly Property BaloonYPos() As Integer
        Get
            Return mYPos
        End Get
    End Property
#End Region

End Class
