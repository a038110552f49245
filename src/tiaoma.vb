Public Class tiaoma
    Inherits Form
End Class
