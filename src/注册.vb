Public Class 注册
    Inherits Form
End Class
