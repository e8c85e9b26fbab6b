<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGPS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbport = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtlog = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtlat = New System.Windows.Forms.TextBox()
        Me.txtlon = New System.Windows.Forms.TextBox()
        Me.txtfix = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtlon2 = New System.Windows.Forms.TextBox()
        Me.txtlat2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtsats = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtalt = New System.Windows.Forms.TextBox()
        Me.txtfix2 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtcount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbport
        '
        Me.cmbport.FormattingEnabled = True
        Me.cmbport.Location = New System.Drawing.Point(6, 19)
        Me.cmbport.Name = "cmbport"
        Me.cmbport.Size = New System.Drawing.Size(119, 21)
        Me.cmbport.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.cmbport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(383, 51)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Device"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(211, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 21)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Trennen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(131, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 21)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Verbinden"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtlog)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 49)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "LOG"
        '
        'txtlog
        '
        Me.txtlog.Location = New System.Drawing.Point(13, 18)
        Me.txtlog.Multiline = True
        Me.txtlog.Name = "txtlog"
        Me.txtlog.Size = New System.Drawing.Size(358, 25)
        Me.txtlog.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtcount)
        Me.GroupBox3.Controls.Add(Me.txtfix2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtalt)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtsats)
        Me.GroupBox3.Controls.Add(Me.txtlon2)
        Me.GroupBox3.Controls.Add(Me.txtlat2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtfix)
        Me.GroupBox3.Controls.Add(Me.txtlon)
        Me.GroupBox3.Controls.Add(Me.txtlat)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 121)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(380, 114)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Data"
        '
        'txtlat
        '
        Me.txtlat.Location = New System.Drawing.Point(39, 47)
        Me.txtlat.Name = "txtlat"
        Me.txtlat.Size = New System.Drawing.Size(126, 20)
        Me.txtlat.TabIndex = 0
        '
        'txtlon
        '
        Me.txtlon.Location = New System.Drawing.Point(39, 78)
        Me.txtlon.Name = "txtlon"
        Me.txtlon.Size = New System.Drawing.Size(126, 20)
        Me.txtlon.TabIndex = 1
        '
        'txtfix
        '
        Me.txtfix.Location = New System.Drawing.Point(39, 16)
        Me.txtfix.Name = "txtfix"
        Me.txtfix.Size = New System.Drawing.Size(31, 20)
        Me.txtfix.TabIndex = 2
        Me.txtfix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "FIX:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "LAT:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "LON:"
        '
        'txtlon2
        '
        Me.txtlon2.Location = New System.Drawing.Point(171, 78)
        Me.txtlon2.Name = "txtlon2"
        Me.txtlon2.Size = New System.Drawing.Size(124, 20)
        Me.txtlon2.TabIndex = 7
        '
        'txtlat2
        '
        Me.txtlat2.Location = New System.Drawing.Point(171, 47)
        Me.txtlat2.Name = "txtlat2"
        Me.txtlat2.Size = New System.Drawing.Size(124, 20)
        Me.txtlat2.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(171, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Sats:"
        '
        'txtsats
        '
        Me.txtsats.Location = New System.Drawing.Point(208, 16)
        Me.txtsats.Name = "txtsats"
        Me.txtsats.Size = New System.Drawing.Size(30, 20)
        Me.txtsats.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(274, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "ALT:"
        '
        'txtalt
        '
        Me.txtalt.Location = New System.Drawing.Point(310, 16)
        Me.txtalt.Name = "txtalt"
        Me.txtalt.Size = New System.Drawing.Size(64, 20)
        Me.txtalt.TabIndex = 10
        '
        'txtfix2
        '
        Me.txtfix2.Location = New System.Drawing.Point(67, 16)
        Me.txtfix2.Name = "txtfix2"
        Me.txtfix2.Size = New System.Drawing.Size(98, 20)
        Me.txtfix2.TabIndex = 12
        Me.txtfix2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(319, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 21)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Karte"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txtcount
        '
        Me.txtcount.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txtcount.Location = New System.Drawing.Point(316, 78)
        Me.txtcount.Name = "txtcount"
        Me.txtcount.Size = New System.Drawing.Size(55, 20)
        Me.txtcount.TabIndex = 13
        Me.txtcount.Text = "0"
        Me.txtcount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(323, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Werte:"
        '
        'frmGPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 245)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmGPS"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "GOS Device"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbport As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtlog As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtlon As System.Windows.Forms.TextBox
    Friend WithEvents txtlat As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtfix As System.Windows.Forms.TextBox
    Friend WithEvents txtlon2 As System.Windows.Forms.TextBox
    Friend WithEvents txtlat2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtsats As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtalt As System.Windows.Forms.TextBox
    Friend WithEvents txtfix2 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtcount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
