''' <summary>
''' Splash form that disposes itself once closed.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
