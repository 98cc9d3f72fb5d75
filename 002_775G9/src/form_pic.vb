Public Class form_pic
    Public f1 As Form1

    Private Sub form_pic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The wiring picture that Form1 shows now, in the language chosen there, drawn large.
        PictureBox1.Image = f1.PictureBox1.Image
    End Sub
End Class
