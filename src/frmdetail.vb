''' <summary>
''' Detail window that closes itself when its close button is clicked.
''' </summary>
Public Class frmdetail

    Private Sub txtpoint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpoint.TextChanged

    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        ' Close disposes a form shown with Show, but only hides one shown with ShowDialog.
        Me.Close()
    End Sub
End Class
