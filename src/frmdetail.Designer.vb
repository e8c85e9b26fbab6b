<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdetail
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
        Me.txtpoint = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtzeit = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtcor1 = New System.Windows.Forms.TextBox
        Me.txtcor2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtstrecke = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtbeschreibung = New System.Windows.Forms.TextBox
        Me.cmdclose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtpoint
        '
        Me.txtpoint.BackColor = System.Drawing.SystemColors.Control
        Me.txtpoint.Location = New System.Drawing.Point(82, 15)
        Me.txtpoint.Name = "txtpoint"
        Me.txtpoint.Size = New System.Drawing.Size(72, 20)
        Me.txtpoint.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Punkt"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Zeit"
        '
        'txtzeit
        '
        Me.txtzeit.BackColor = System.Drawing.SystemColors.Control
        Me.txtzeit.Location = New System.Drawing.Point(82, 41)
        Me.txtzeit.Name = "txtzeit"
        Me.txtzeit.Size = New System.Drawing.Size(187, 20)
        Me.txtzeit.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Koordinaten"
        '
        'txtcor1
        '
        Me.txtcor1.BackColor = System.Drawing.SystemColors.Control
        Me.txtcor1.Location = New System.Drawing.Point(82, 71)
        Me.txtcor1.Name = "txtcor1"
        Me.txtcor1.Size = New System.Drawing.Size(187, 20)
        Me.txtcor1.TabIndex = 4
        '
        'txtcor2
        '
        Me.txtcor2.BackColor = System.Drawing.SystemColors.Control
        Me.txtcor2.Location = New System.Drawing.Point(82, 97)
        Me.txtcor2.Name = "txtcor2"
        Me.txtcor2.Size = New System.Drawing.Size(187, 20)
        Me.txtcor2.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(43, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Höhe"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.Location = New System.Drawing.Point(82, 141)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(72, 20)
        Me.TextBox1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 170)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Wegstrecke"
        '
        'txtstrecke
        '
        Me.txtstrecke.BackColor = System.Drawing.SystemColors.Control
        Me.txtstrecke.Location = New System.Drawing.Point(82, 167)
        Me.txtstrecke.Name = "txtstrecke"
        Me.txtstrecke.Size = New System.Drawing.Size(72, 20)
        Me.txtstrecke.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Beschreibung"
        '
        'txtbeschreibung
        '
        Me.txtbeschreibung.BackColor = System.Drawing.SystemColors.Control
        Me.txtbeschreibung.Location = New System.Drawing.Point(82, 193)
        Me.txtbeschreibung.Name = "txtbeschreibung"
        Me.txtbeschreibung.Size = New System.Drawing.Size(187, 20)
        Me.txtbeschreibung.TabIndex = 11
        '
        'cmdclose
        '
        Me.cmdclose.Location = New System.Drawing.Point(187, 221)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(81, 35)
        Me.cmdclose.TabIndex = 13
        Me.cmdclose.Text = "Schliesen"
        Me.cmdclose.UseVisualStyleBackColor = True
        '
        'frmdetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 259)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtbeschreibung)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtstrecke)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtcor2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcor1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtzeit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtpoint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmdetail"
        Me.Text = "Wegpunkt Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtpoint As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtzeit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcor1 As System.Windows.Forms.TextBox
    Friend WithEvents txtcor2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtstrecke As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtbeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents cmdclose As System.Windows.Forms.Button
End Class
