Public Class frmsettings

    ''' <summary>
    ''' Shows the values ReadCFG read from cfg.txt.
    ''' </summary>
    Private Sub frmsettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLAT.Text = ss.HomeLat
        txtLON.Text = ss.HomeLon
        chkproxy.Checked = ss.ProxyUse
        txtip.Text = ss.ProxyIP
        txtport.Text = ss.ProxyPort
        cmbEntfernung.Text = ss.Entfernung
        cmbgeschwindigkeit.Text = ss.geschwindigkeit
        cmbKartentyp.Text = ss.Kartentyp
    End Sub

    ''' <summary>
    ''' Writes cfg.txt, reads it back into ss and sets the map up again, so a changed unit applies
    ''' to the next computation.
    ''' </summary>
    Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        ' ReadCFG reads the port with CInt, so a port that is not a number is not saved.
        If Not IsNumeric(txtport.Text) Then
            MsgBox("Der Proxy Port muss eine Zahl sein", MsgBoxStyle.Critical)
            Exit Sub
        End If
        WriteSettings()
        ReadCFG()
        frmmain.InitMapToolStripMenuItem.PerformClick()
        Me.Close()
    End Sub

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub
End Class
