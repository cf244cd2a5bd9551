''' <summary>
''' A control that draws its Text rotated so it reads from bottom to top. OnPaint fills the area,
''' moves the origin to the bottom-left corner and rotates the drawing before DrawString. The text
''' lives in its own field, and both setting Text and resizing invalidate the control so it
''' repaints.
''' </summary>
Public Class VerticalLabel
    Inherits System.Windows.Forms.Control

    Private labelText As String = ""

    Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Color.Empty has zero alpha, so the border and background draws leave nothing visible.
        Dim penBorder As New Drawing.Pen(Color.Empty, 0)
        Dim brushBG As New Drawing.SolidBrush(Color.Empty)
        Dim brushText As New Drawing.SolidBrush(MyBase.ForeColor)
        MyBase.OnPaint(e)
        Dim width As Single, height As Single
        width = MyBase.Size.Width
        height = MyBase.Size.Height
        e.Graphics.DrawRectangle(penBorder, 0, 0, width, height)
        e.Graphics.FillRectangle(brushBG, 0, 0, width, height)
        ' Moving the origin down by the height and then rotating 270 degrees makes x point upward,
        ' so text drawn at 0,0 starts at the bottom-left.
        e.Graphics.TranslateTransform(0, height)
        e.Graphics.RotateTransform(270)
        e.Graphics.DrawString(labelText, MyBase.Font, brushText, 0, 0)
        penBorder.Dispose()
        brushBG.Dispose()
        brushText.Dispose()
    End Sub

    Private Sub VTextBox_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyBase.Invalidate()
    End Sub

    <ComponentModel.Category("Verticallabel"), ComponentModel.Description("Text is displayed vertiaclly in container")> _
    Overrides Property Text() As String
        Get
            Return labelText
        End Get
        Set(ByVal value As String)
            labelText = value
            MyBase.Invalidate() 'Needed to show the change on screen
        End Set
    End Property

End Class
