''' <summary>
''' On load, displays 2.gif from the application's base folder in the picture box, then sizes the
''' form to match that box.
''' </summary>
Public Class 批量生成演示

    Private Sub 批量生成演示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Image.FromFile(AppDomain.CurrentDomain.BaseDirectory & "2.gif")
        Me.Width = PictureBox1.Width
        Me.Height = PictureBox1.Height
    End Sub
End Class
