''' <summary>
''' 壁紙として指定している現在の壁紙を表示する
''' </summary>
Public Class frmImgDsp
    Private Sub frmImgDsp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' On Error Resume Next lets Dispose still run when the box holds no image.
        On Error Resume Next
        PictureBox1.Image.Dispose()
        Me.Dispose()

    End Sub
End Class
