''' <summary>
''' On load, displays exam3.gif from the application's base folder in the picture box, then sizes
''' the form to match that box.
''' </summary>
Public Class 拖拽效果

    Private Sub 拖拽效果_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Image.FromFile(AppDomain.CurrentDomain.BaseDirectory & "exam3.gif")
        Me.Width = PictureBox1.Width
        Me.Height = PictureBox1.Height

    End Sub
End Class
