Public Class Form8

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Image.FromFile(AppDomain.CurrentDomain.BaseDirectory & "exam1.gif")
        ' AutoSize fits PictureBox1 to the GIF, so read it after loading.
        Me.Width = PictureBox1.Width
        Me.Height = PictureBox1.Height
    End Sub
End Class
