<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLAT = New System.Windows.Forms.TextBox
        Me.txtLON = New System.Windows.Forms.TextBox
        Me.chkproxy = New System.Windows.Forms.CheckBox
        Me.txtip = New System.Windows.Forms.TextBox
        Me.txtport = New System.Windows.Forms.TextBox
        Me.cmbEntfernung = New System.Windows.Forms.ComboBox
        Me.cmbgeschwindigkeit = New System.Windows.Forms.ComboBox
        Me.cmbKartentyp = New System.Windows.Forms.ComboBox
        Me.cmdSpeichern = New System.Windows.Forms.Button
        Me.cmdAbbrechen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Heimatposition Breite"
        '
        'txtLAT
        '
        Me.txtLAT.Location = New System.Drawing.Point(150, 12)
        Me.txtLAT.Name = "txtLAT"
        Me.txtLAT.Size = New System.Drawing.Size(130, 20)
        Me.txtLAT.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Heimatposition Länge"
        '
        'txtLON
        '
        Me.txtLON.Location = New System.Drawing.Point(150, 38)
        Me.txtLON.Name = "txtLON"
        Me.txtLON.Size = New System.Drawing.Size(130, 20)
        Me.txtLON.TabIndex = 1
        '
        'chkproxy
        '
        Me.chkproxy.AutoSize = True
        Me.chkproxy.Location = New System.Drawing.Point(15, 68)
        Me.chkproxy.Name = "chkproxy"
        Me.chkproxy.TabIndex = 2
        Me.chkproxy.Text = "Proxyserver verwenden"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Proxy Adresse / Port"
        '
        'txtip
        '
        Me.txtip.Location = New System.Drawing.Point(150, 94)
        Me.txtip.Name = "txtip"
        Me.txtip.Size = New System.Drawing.Size(80, 20)
        Me.txtip.TabIndex = 3
        '
        'txtport
        '
        Me.txtport.Location = New System.Drawing.Point(236, 94)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(44, 20)
        Me.txtport.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Entfernung"
        '
        'cmbEntfernung
        '
        Me.cmbEntfernung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEntfernung.Items.AddRange(New Object() {"m", "km"})
        Me.cmbEntfernung.Location = New System.Drawing.Point(150, 120)
        Me.cmbEntfernung.Name = "cmbEntfernung"
        Me.cmbEntfernung.Size = New System.Drawing.Size(130, 21)
        Me.cmbEntfernung.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Geschwindigkeit"
        '
        'cmbgeschwindigkeit
        '
        Me.cmbgeschwindigkeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbgeschwindigkeit.Items.AddRange(New Object() {"m/sec", "km/h"})
        Me.cmbgeschwindigkeit.Location = New System.Drawing.Point(150, 147)
        Me.cmbgeschwindigkeit.Name = "cmbgeschwindigkeit"
        Me.cmbgeschwindigkeit.Size = New System.Drawing.Size(130, 21)
        Me.cmbgeschwindigkeit.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Kartentyp"
        '
        'cmbKartentyp
        '
        Me.cmbKartentyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKartentyp.Items.AddRange(New Object() {"OSM", "Bing", "Google", "Satelite"})
        Me.cmbKartentyp.Location = New System.Drawing.Point(150, 174)
        Me.cmbKartentyp.Name = "cmbKartentyp"
        Me.cmbKartentyp.Size = New System.Drawing.Size(130, 21)
        Me.cmbKartentyp.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Positionen in der Form N49 12.123 / E007 59.222"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Location = New System.Drawing.Point(198, 225)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(82, 27)
        Me.cmdSpeichern.TabIndex = 8
        Me.cmdSpeichern.Text = "Speichern"
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(15, 225)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(82, 27)
        Me.cmdAbbrechen.TabIndex = 9
        Me.cmdAbbrechen.Text = "Abbrechen"
        '
        'frmsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 262)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtLAT, Me.Label2, Me.txtLON, Me.chkproxy, Me.Label3, Me.txtip, Me.txtport, Me.Label4, Me.cmbEntfernung, Me.Label5, Me.cmbgeschwindigkeit, Me.Label6, Me.cmbKartentyp, Me.Label7, Me.cmdSpeichern, Me.cmdAbbrechen})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmsettings"
        Me.Text = "Einstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLAT As System.Windows.Forms.TextBox
    Friend WithEvents txtLON As System.Windows.Forms.TextBox
    Friend WithEvents chkproxy As System.Windows.Forms.CheckBox
    Friend WithEvents txtip As System.Windows.Forms.TextBox
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents cmbEntfernung As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgeschwindigkeit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKartentyp As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSpeichern As System.Windows.Forms.Button
    Friend WithEvents cmdAbbrechen As System.Windows.Forms.Button
End Class
