Partial Class DisplayDKM411
    Inherits System.Windows.Forms.Form

End Class
