Public Class 批量生成卡片
    Inherits Form
End Class
