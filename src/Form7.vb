Public Class Form7

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Image.FromFile(AppDomain.CurrentDomain.BaseDirectory & "exam2.gif")
        ' AutoSize fits PictureBox1 to the GIF, so read it after loading. The border and title bar
        ' come on top of the picture's right and bottom edges.
        Me.Width = PictureBox1.Right + Me.Width - Me.ClientSize.Width
        Me.Height = PictureBox1.Bottom + Me.Height - Me.ClientSize.Height
    End Sub
End Class
