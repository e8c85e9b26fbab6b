<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlbumView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlbumView))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkORT = New System.Windows.Forms.CheckBox()
        Me.txtGruppe = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LAdeZugehörigenTrackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtdat = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachGruppenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachDatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBbars = New System.Windows.Forms.GroupBox()
        Me.pb2 = New System.Windows.Forms.ProgressBar()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.cmbFOLDER = New System.Windows.Forms.ComboBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GBbars.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(3, 52)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(202, 351)
        Me.TreeView1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(211, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(339, 337)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'chkORT
        '
        Me.chkORT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkORT.AutoSize = True
        Me.chkORT.Location = New System.Drawing.Point(12, 497)
        Me.chkORT.Name = "chkORT"
        Me.chkORT.Size = New System.Drawing.Size(192, 17)
        Me.chkORT.TabIndex = 2
        Me.chkORT.Text = "Ort Auf karte automatisch anzeigen"
        Me.chkORT.UseVisualStyleBackColor = True
        '
        'txtGruppe
        '
        Me.txtGruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtGruppe.Location = New System.Drawing.Point(221, 497)
        Me.txtGruppe.Name = "txtGruppe"
        Me.txtGruppe.Size = New System.Drawing.Size(190, 20)
        Me.txtGruppe.TabIndex = 4
        Me.txtGruppe.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LAdeZugehörigenTrackToolStripMenuItem, Me.DetailsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(201, 48)
        '
        'LAdeZugehörigenTrackToolStripMenuItem
        '
        Me.LAdeZugehörigenTrackToolStripMenuItem.Image = CType(resources.GetObject("LAdeZugehörigenTrackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LAdeZugehörigenTrackToolStripMenuItem.Name = "LAdeZugehörigenTrackToolStripMenuItem"
        Me.LAdeZugehörigenTrackToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.LAdeZugehörigenTrackToolStripMenuItem.Text = "Lade zugehörigen Track"
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Image = CType(resources.GetObject("DetailsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'txtdat
        '
        Me.txtdat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtdat.Location = New System.Drawing.Point(407, 497)
        Me.txtdat.Name = "txtdat"
        Me.txtdat.Size = New System.Drawing.Size(190, 20)
        Me.txtdat.TabIndex = 6
        Me.txtdat.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(825, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NachGruppenToolStripMenuItem, Me.NachDatumToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripMenuItem1.Text = "Laden"
        '
        'NachGruppenToolStripMenuItem
        '
        Me.NachGruppenToolStripMenuItem.Name = "NachGruppenToolStripMenuItem"
        Me.NachGruppenToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NachGruppenToolStripMenuItem.Text = "Nach Gruppen"
        '
        'NachDatumToolStripMenuItem
        '
        Me.NachDatumToolStripMenuItem.Name = "NachDatumToolStripMenuItem"
        Me.NachDatumToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NachDatumToolStripMenuItem.Text = "Nach Datum"
        '
        'GBbars
        '
        Me.GBbars.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GBbars.Controls.Add(Me.pb2)
        Me.GBbars.Controls.Add(Me.pb1)
        Me.GBbars.Location = New System.Drawing.Point(65, 83)
        Me.GBbars.Name = "GBbars"
        Me.GBbars.Size = New System.Drawing.Size(603, 117)
        Me.GBbars.TabIndex = 9
        Me.GBbars.TabStop = False
        Me.GBbars.Visible = False
        '
        'pb2
        '
        Me.pb2.Location = New System.Drawing.Point(13, 62)
        Me.pb2.Name = "pb2"
        Me.pb2.Size = New System.Drawing.Size(579, 38)
        Me.pb2.TabIndex = 1
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(13, 18)
        Me.pb1.Maximum = 2
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(579, 38)
        Me.pb1.TabIndex = 0
        '
        'cmbFOLDER
        '
        Me.cmbFOLDER.FormattingEnabled = True
        Me.cmbFOLDER.Location = New System.Drawing.Point(5, 25)
        Me.cmbFOLDER.Name = "cmbFOLDER"
        Me.cmbFOLDER.Size = New System.Drawing.Size(199, 21)
        Me.cmbFOLDER.TabIndex = 10
        '
        'frmAlbumView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 518)
        Me.Controls.Add(Me.cmbFOLDER)
        Me.Controls.Add(Me.GBbars)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtdat)
        Me.Controls.Add(Me.txtGruppe)
        Me.Controls.Add(Me.chkORT)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TreeView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAlbumView"
        Me.Text = "Bildbetrachter"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GBbars.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkORT As System.Windows.Forms.CheckBox
    Friend WithEvents txtGruppe As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LAdeZugehörigenTrackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtdat As System.Windows.Forms.TextBox
    Friend WithEvents DetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NachGruppenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NachDatumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GBbars As System.Windows.Forms.GroupBox
    Friend WithEvents pb2 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbFOLDER As System.Windows.Forms.ComboBox
End Class
