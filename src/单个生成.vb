Public Class 单个生成
    Inherits Form
End Class
