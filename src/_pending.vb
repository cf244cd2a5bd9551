Public Class DisplayDK40
Inherits Form
End Class
Public Class Display509
Inherits Form
End Class
