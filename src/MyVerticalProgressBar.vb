''' <summary>
''' A vertical progress bar: the share of Value between Minimum and Maximum is filled upward from
''' the bottom in ForeColor. The caller keeps Value inside Minimum..Maximum.
''' </summary>
Public Class MyVerticalProgressBar
    Inherits System.Windows.Forms.Control

    Private minValue As Integer = 0
    Private maxValue As Integer = 100
    Private barValue As Integer = 0

    Sub New()
        ' Full user painting with double buffering redraws the bar without flicker, and
        ' ResizeRedraw repaints it when Height changes.
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Minimum() As Integer
        Get
            Return minValue
        End Get
        Set(ByVal value As Integer)
            minValue = value
            Invalidate()
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return maxValue
        End Get
        Set(ByVal value As Integer)
            maxValue = value
            Invalidate()
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return barValue
        End Get
        Set(ByVal value As Integer)
            barValue = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim filled As Integer = 0
        ' The fill uses Height - 2 pixels. With Height 102, range 0..100 and Value 25, the fill is
        ' 25*100/100 = 25 pixels. An empty or reversed range leaves filled at 0 and avoids
        ' division by zero.
        If maxValue > minValue Then filled = CInt((barValue - minValue) * (Height - 2) / (maxValue - minValue))
        Using brush As New SolidBrush(ForeColor)
            ' The fill starts at Height - 1 - filled, so it ends one pixel above the bottom edge.
            e.Graphics.FillRectangle(brush, 1, Height - 1 - filled, Width - 2, filled)
        End Using
        ' The border is drawn after the fill, so it stays on top.
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
    End Sub

End Class
