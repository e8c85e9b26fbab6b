''' <summary>
''' Shows a picture in PictureBox1, keeps the box 20 pixels narrower and shorter than the form on
''' every resize, and drops the image reference when the form closes.
''' </summary>
Public Class frmBild


    Private Sub frmBild_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PictureBox1.Image = Nothing
    End Sub

    Private Sub frmBild_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmBild_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        PictureBox1.Width = Me.Width - 20
        PictureBox1.Height = Me.Height - 20
    End Sub
End Class
