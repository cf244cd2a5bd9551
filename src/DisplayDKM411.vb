' Form that builds its controls, then sets ident from the caller or from the current tick count.
Partial Public Class DisplayDKM411
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ident = Date.Now.Ticks
    End Sub

    Public Sub New(ident As Long)
        InitializeComponent()
        Me.ident = ident
    End Sub

End Class
