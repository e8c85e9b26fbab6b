''' <summary>
''' Shows the program version and the licence holder text, prefixed with a German "licensed for"
''' label, and closes on the button.
''' </summary>
Public Class frmabout

    Private Sub frmabout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        labv.Text = Trackalyzer_Values.Version
        labl.Text = "Lizensiert für: " & Trackalyzer_Values.LTEXT
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
