Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HauptordnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllgemeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackDerDatenbankHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartenansichtSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPXToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NMEAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPtrackStarten = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPTrackBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöscheSichtbareMarkerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErweiterteTrackbearbeitungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhotoTaggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueRouteErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeueRouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPclick = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPcor = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPcreate = New System.Windows.Forms.ToolStripMenuItem()
        Me.RouteSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhototagingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlbumÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BildbetrachterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WegÜberZeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeschwindigkeitÜberZeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HöheÜberZeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeschleunigungÜberZeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HöhenprofilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Weg3DÜberZeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Weg3DÜberWeg2DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KarteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackAufKarteAnzeigenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackAufKarteAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReffereToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlsRouteSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GPSEinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareLizensierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartentypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OSMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SateliteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatenpfadEinstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoanpassungDerKarteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdnerAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsstatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackbearbeitungBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsgps = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.LadenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.TSLZoom = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.txtref = New System.Windows.Forms.ToolStripTextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SSLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspoint = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SLlat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SLlon = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stproxy = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DG = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.txtdist = New System.Windows.Forms.TextBox()
        Me.txtw = New System.Windows.Forms.TextBox()
        Me.txtn = New System.Windows.Forms.TextBox()
        Me.GMap1 = New GMap.NET.WindowsForms.GMapControl()
        Me.GR1 = New NationalInstruments.UI.WindowsForms.ScatterGraph()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpeichernToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XyCursor1 = New NationalInstruments.UI.XYCursor()
        Me.ScatterPlot1 = New NationalInstruments.UI.ScatterPlot()
        Me.XAxis1 = New NationalInstruments.UI.XAxis()
        Me.YAxis1 = New NationalInstruments.UI.YAxis()
        Me.ScatterPlot2 = New NationalInstruments.UI.ScatterPlot()
        Me.ScatterPlot3 = New NationalInstruments.UI.ScatterPlot()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.CMSMarkerEDIT = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VerschiebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöscheTrackNachDiesemPunktToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöscheTrackVorDiesemPunktToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackpunktLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöscheSichtbareMarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeschreibungAngebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BildHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FOD = New System.Windows.Forms.FolderBrowserDialog()
        Me.SP1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LöscheNichtSichtbareMarkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.GR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMSMarkerEDIT.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.PhototagingToolStripMenuItem, Me.AnsichtToolStripMenuItem, Me.RouteToolStripMenuItem, Me.GPSToolStripMenuItem1, Me.EinstellungenToolStripMenuItem, Me.tsstatus, Me.tsgps})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1033, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HauptordnerToolStripMenuItem, Me.TrackDerDatenbankHinzufügenToolStripMenuItem, Me.DatabaseToolStripMenuItem, Me.NeuToolStripMenuItem, Me.ÖffnenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.KartenansichtSpeichernToolStripMenuItem, Me.SpeichernUnterToolStripMenuItem, Me.ImportierenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'HauptordnerToolStripMenuItem
        '
        Me.HauptordnerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem2, Me.AllgemeinToolStripMenuItem})
        Me.HauptordnerToolStripMenuItem.Image = CType(resources.GetObject("HauptordnerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HauptordnerToolStripMenuItem.Name = "HauptordnerToolStripMenuItem"
        Me.HauptordnerToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.HauptordnerToolStripMenuItem.Text = "Hauptordner Auswählen"
        '
        'NeuToolStripMenuItem2
        '
        Me.NeuToolStripMenuItem2.Image = CType(resources.GetObject("NeuToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItem2.Name = "NeuToolStripMenuItem2"
        Me.NeuToolStripMenuItem2.Size = New System.Drawing.Size(128, 22)
        Me.NeuToolStripMenuItem2.Text = "Neu"
        '
        'AllgemeinToolStripMenuItem
        '
        Me.AllgemeinToolStripMenuItem.Name = "AllgemeinToolStripMenuItem"
        Me.AllgemeinToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.AllgemeinToolStripMenuItem.Text = "Allgemein"
        '
        'TrackDerDatenbankHinzufügenToolStripMenuItem
        '
        Me.TrackDerDatenbankHinzufügenToolStripMenuItem.Image = CType(resources.GetObject("TrackDerDatenbankHinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrackDerDatenbankHinzufügenToolStripMenuItem.Name = "TrackDerDatenbankHinzufügenToolStripMenuItem"
        Me.TrackDerDatenbankHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.TrackDerDatenbankHinzufügenToolStripMenuItem.Text = "Track der Datenbank hinzufügen"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.Image = CType(resources.GetObject("DatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.DatabaseToolStripMenuItem.Text = "Datenbank öffnen"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = CType(resources.GetObject("NeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        Me.NeuToolStripMenuItem.ToolTipText = "Neues Dokument"
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = CType(resources.GetObject("ÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Image = CType(resources.GetObject("SpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        Me.SpeichernToolStripMenuItem.ToolTipText = "Aktuelle DAten unter aktuellem Dateinamen speichern"
        '
        'KartenansichtSpeichernToolStripMenuItem
        '
        Me.KartenansichtSpeichernToolStripMenuItem.Image = CType(resources.GetObject("KartenansichtSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KartenansichtSpeichernToolStripMenuItem.Name = "KartenansichtSpeichernToolStripMenuItem"
        Me.KartenansichtSpeichernToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.KartenansichtSpeichernToolStripMenuItem.Text = "Kartenansicht speichern"
        '
        'SpeichernUnterToolStripMenuItem
        '
        Me.SpeichernUnterToolStripMenuItem.Image = CType(resources.GetObject("SpeichernUnterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeichernUnterToolStripMenuItem.Name = "SpeichernUnterToolStripMenuItem"
        Me.SpeichernUnterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.SpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.SpeichernUnterToolStripMenuItem.Text = "Speichern unter"
        Me.SpeichernUnterToolStripMenuItem.ToolTipText = "Aktuelle Daten unter neuem Dateinamen speichern"
        '
        'ImportierenToolStripMenuItem
        '
        Me.ImportierenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GPXToolStripMenuItem1, Me.NMEAToolStripMenuItem})
        Me.ImportierenToolStripMenuItem.Image = CType(resources.GetObject("ImportierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImportierenToolStripMenuItem.Name = "ImportierenToolStripMenuItem"
        Me.ImportierenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ImportierenToolStripMenuItem.Text = "Importieren"
        '
        'GPXToolStripMenuItem1
        '
        Me.GPXToolStripMenuItem1.Image = CType(resources.GetObject("GPXToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.GPXToolStripMenuItem1.Name = "GPXToolStripMenuItem1"
        Me.GPXToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.GPXToolStripMenuItem1.Text = "GPX"
        Me.GPXToolStripMenuItem1.ToolTipText = "GPX Track importieren"
        '
        'NMEAToolStripMenuItem
        '
        Me.NMEAToolStripMenuItem.Image = CType(resources.GetObject("NMEAToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NMEAToolStripMenuItem.Name = "NMEAToolStripMenuItem"
        Me.NMEAToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.NMEAToolStripMenuItem.Text = "NMEA"
        Me.NMEAToolStripMenuItem.ToolTipText = "Log im NMEAformat importieren"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = CType(resources.GetObject("BeendenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMPtrackStarten, Me.TSMPTrackBeenden, Me.LöscheSichtbareMarkerToolStripMenuItem1, Me.LöscheNichtSichtbareMarkerToolStripMenuItem, Me.ErweiterteTrackbearbeitungToolStripMenuItem, Me.ToolStripMenuItem2, Me.GPXToolStripMenuItem, Me.PhotoTaggingToolStripMenuItem, Me.NeueRouteErstellenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'TSMPtrackStarten
        '
        Me.TSMPtrackStarten.Image = CType(resources.GetObject("TSMPtrackStarten.Image"), System.Drawing.Image)
        Me.TSMPtrackStarten.Name = "TSMPtrackStarten"
        Me.TSMPtrackStarten.Size = New System.Drawing.Size(234, 22)
        Me.TSMPtrackStarten.Text = "Track Bearbeitung starten"
        Me.TSMPtrackStarten.ToolTipText = "Track bearbeiten"
        '
        'TSMPTrackBeenden
        '
        Me.TSMPTrackBeenden.Image = CType(resources.GetObject("TSMPTrackBeenden.Image"), System.Drawing.Image)
        Me.TSMPTrackBeenden.Name = "TSMPTrackBeenden"
        Me.TSMPTrackBeenden.Size = New System.Drawing.Size(234, 22)
        Me.TSMPTrackBeenden.Text = "Track Bearbeitung beenden"
        Me.TSMPTrackBeenden.ToolTipText = "Track bearbeitren beenden und änderungen speichern"
        '
        'LöscheSichtbareMarkerToolStripMenuItem1
        '
        Me.LöscheSichtbareMarkerToolStripMenuItem1.Image = CType(resources.GetObject("LöscheSichtbareMarkerToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.LöscheSichtbareMarkerToolStripMenuItem1.Name = "LöscheSichtbareMarkerToolStripMenuItem1"
        Me.LöscheSichtbareMarkerToolStripMenuItem1.Size = New System.Drawing.Size(234, 22)
        Me.LöscheSichtbareMarkerToolStripMenuItem1.Text = "Lösche sichtbare Marker"
        '
        'ErweiterteTrackbearbeitungToolStripMenuItem
        '
        Me.ErweiterteTrackbearbeitungToolStripMenuItem.Image = CType(resources.GetObject("ErweiterteTrackbearbeitungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ErweiterteTrackbearbeitungToolStripMenuItem.Name = "ErweiterteTrackbearbeitungToolStripMenuItem"
        Me.ErweiterteTrackbearbeitungToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.ErweiterteTrackbearbeitungToolStripMenuItem.Text = "Zeitstempel verschieben"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(234, 22)
        Me.ToolStripMenuItem2.Text = "   "
        '
        'GPXToolStripMenuItem
        '
        Me.GPXToolStripMenuItem.Image = CType(resources.GetObject("GPXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GPXToolStripMenuItem.Name = "GPXToolStripMenuItem"
        Me.GPXToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.GPXToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.GPXToolStripMenuItem.Text = "GPX neu berechnen"
        Me.GPXToolStripMenuItem.ToolTipText = "Statistikwerte neu berechnen"
        '
        'PhotoTaggingToolStripMenuItem
        '
        Me.PhotoTaggingToolStripMenuItem.Image = CType(resources.GetObject("PhotoTaggingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PhotoTaggingToolStripMenuItem.Name = "PhotoTaggingToolStripMenuItem"
        Me.PhotoTaggingToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.PhotoTaggingToolStripMenuItem.Text = "Photo Tagging"
        '
        'NeueRouteErstellenToolStripMenuItem
        '
        Me.NeueRouteErstellenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueRouteToolStripMenuItem, Me.TSMPclick, Me.TSMPcor, Me.TSMPcreate, Me.RouteSpeichernToolStripMenuItem})
        Me.NeueRouteErstellenToolStripMenuItem.Image = CType(resources.GetObject("NeueRouteErstellenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeueRouteErstellenToolStripMenuItem.Name = "NeueRouteErstellenToolStripMenuItem"
        Me.NeueRouteErstellenToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.NeueRouteErstellenToolStripMenuItem.Text = "Route erstellen"
        Me.NeueRouteErstellenToolStripMenuItem.Visible = False
        '
        'NeueRouteToolStripMenuItem
        '
        Me.NeueRouteToolStripMenuItem.Image = CType(resources.GetObject("NeueRouteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeueRouteToolStripMenuItem.Name = "NeueRouteToolStripMenuItem"
        Me.NeueRouteToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.NeueRouteToolStripMenuItem.Text = "Neue Route"
        '
        'TSMPclick
        '
        Me.TSMPclick.Image = CType(resources.GetObject("TSMPclick.Image"), System.Drawing.Image)
        Me.TSMPclick.Name = "TSMPclick"
        Me.TSMPclick.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.TSMPclick.Size = New System.Drawing.Size(340, 22)
        Me.TSMPclick.Text = "Streckenpunkt durch Kartenklick anlegen"
        '
        'TSMPcor
        '
        Me.TSMPcor.Name = "TSMPcor"
        Me.TSMPcor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.TSMPcor.Size = New System.Drawing.Size(340, 22)
        Me.TSMPcor.Text = "Streckenpunkt durch Koordinaten anlegen"
        '
        'TSMPcreate
        '
        Me.TSMPcreate.Image = CType(resources.GetObject("TSMPcreate.Image"), System.Drawing.Image)
        Me.TSMPcreate.Name = "TSMPcreate"
        Me.TSMPcreate.Size = New System.Drawing.Size(340, 22)
        Me.TSMPcreate.Text = "Route erstellen"
        '
        'RouteSpeichernToolStripMenuItem
        '
        Me.RouteSpeichernToolStripMenuItem.Image = CType(resources.GetObject("RouteSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RouteSpeichernToolStripMenuItem.Name = "RouteSpeichernToolStripMenuItem"
        Me.RouteSpeichernToolStripMenuItem.Size = New System.Drawing.Size(340, 22)
        Me.RouteSpeichernToolStripMenuItem.Text = "Route speichern"
        '
        'PhototagingToolStripMenuItem
        '
        Me.PhototagingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem, Me.AlbumÖffnenToolStripMenuItem, Me.BildbetrachterToolStripMenuItem})
        Me.PhototagingToolStripMenuItem.Name = "PhototagingToolStripMenuItem"
        Me.PhototagingToolStripMenuItem.Size = New System.Drawing.Size(98, 20)
        Me.PhototagingToolStripMenuItem.Text = "Photo Tagging"
        '
        'BilderAutomatischDemTrackHinzufügenToolStripMenuItem
        '
        Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Image = CType(resources.GetObject("BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Name = "BilderAutomatischDemTrackHinzufügenToolStripMenuItem"
        Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Text = "Bilder automatisch dem Track hinzufügen"
        '
        'AlbumÖffnenToolStripMenuItem
        '
        Me.AlbumÖffnenToolStripMenuItem.Image = CType(resources.GetObject("AlbumÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlbumÖffnenToolStripMenuItem.Name = "AlbumÖffnenToolStripMenuItem"
        Me.AlbumÖffnenToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.AlbumÖffnenToolStripMenuItem.Text = "Album Manager"
        '
        'BildbetrachterToolStripMenuItem
        '
        Me.BildbetrachterToolStripMenuItem.Image = CType(resources.GetObject("BildbetrachterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BildbetrachterToolStripMenuItem.Name = "BildbetrachterToolStripMenuItem"
        Me.BildbetrachterToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.BildbetrachterToolStripMenuItem.Text = "Bildbetrachter"
        '
        'AnsichtToolStripMenuItem
        '
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiagrammToolStripMenuItem, Me.KarteToolStripMenuItem, Me.TrackAufKarteAnzeigenToolStripMenuItem, Me.ReffereToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.AnsichtToolStripMenuItem.Text = "Ansicht"
        '
        'DiagrammToolStripMenuItem
        '
        Me.DiagrammToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WegÜberZeitToolStripMenuItem, Me.GeschwindigkeitÜberZeitToolStripMenuItem, Me.HöheÜberZeitToolStripMenuItem, Me.BeschleunigungÜberZeitToolStripMenuItem, Me.HöhenprofilToolStripMenuItem, Me.Weg3DÜberZeitToolStripMenuItem, Me.Weg3DÜberWeg2DToolStripMenuItem})
        Me.DiagrammToolStripMenuItem.Image = CType(resources.GetObject("DiagrammToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DiagrammToolStripMenuItem.Name = "DiagrammToolStripMenuItem"
        Me.DiagrammToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.DiagrammToolStripMenuItem.Text = "Diagramm"
        Me.DiagrammToolStripMenuItem.ToolTipText = "Diagramdarstellung einstellen"
        '
        'WegÜberZeitToolStripMenuItem
        '
        Me.WegÜberZeitToolStripMenuItem.Name = "WegÜberZeitToolStripMenuItem"
        Me.WegÜberZeitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.WegÜberZeitToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.WegÜberZeitToolStripMenuItem.Text = "Weg über Zeit"
        Me.WegÜberZeitToolStripMenuItem.ToolTipText = "Wegstrecke über Zeit anzeigen"
        '
        'GeschwindigkeitÜberZeitToolStripMenuItem
        '
        Me.GeschwindigkeitÜberZeitToolStripMenuItem.Name = "GeschwindigkeitÜberZeitToolStripMenuItem"
        Me.GeschwindigkeitÜberZeitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GeschwindigkeitÜberZeitToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.GeschwindigkeitÜberZeitToolStripMenuItem.Text = "Geschwindigkeit über Zeit"
        Me.GeschwindigkeitÜberZeitToolStripMenuItem.ToolTipText = "Geschwindigkeit über Zeit anzeigen"
        '
        'HöheÜberZeitToolStripMenuItem
        '
        Me.HöheÜberZeitToolStripMenuItem.Name = "HöheÜberZeitToolStripMenuItem"
        Me.HöheÜberZeitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HöheÜberZeitToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.HöheÜberZeitToolStripMenuItem.Text = "Höhe über Zeit"
        '
        'BeschleunigungÜberZeitToolStripMenuItem
        '
        Me.BeschleunigungÜberZeitToolStripMenuItem.Name = "BeschleunigungÜberZeitToolStripMenuItem"
        Me.BeschleunigungÜberZeitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.BeschleunigungÜberZeitToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.BeschleunigungÜberZeitToolStripMenuItem.Text = "Beschleunigung über Zeit"
        '
        'HöhenprofilToolStripMenuItem
        '
        Me.HöhenprofilToolStripMenuItem.Name = "HöhenprofilToolStripMenuItem"
        Me.HöhenprofilToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.HöhenprofilToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.HöhenprofilToolStripMenuItem.Text = "Höhenprofil"
        Me.HöhenprofilToolStripMenuItem.ToolTipText = "Höhenmeter über Wegstrecke anzeigen"
        '
        'Weg3DÜberZeitToolStripMenuItem
        '
        Me.Weg3DÜberZeitToolStripMenuItem.Name = "Weg3DÜberZeitToolStripMenuItem"
        Me.Weg3DÜberZeitToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.Weg3DÜberZeitToolStripMenuItem.Text = "Weg 3D über Zeit"
        '
        'Weg3DÜberWeg2DToolStripMenuItem
        '
        Me.Weg3DÜberWeg2DToolStripMenuItem.Name = "Weg3DÜberWeg2DToolStripMenuItem"
        Me.Weg3DÜberWeg2DToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.Weg3DÜberWeg2DToolStripMenuItem.Text = "Weg 3D über Weg 2D"
        '
        'KarteToolStripMenuItem
        '
        Me.KarteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomToolStripMenuItem, Me.ZoomToolStripMenuItem1, Me.TrackAufKarteAnzeigenToolStripMenuItem1})
        Me.KarteToolStripMenuItem.Image = CType(resources.GetObject("KarteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KarteToolStripMenuItem.Name = "KarteToolStripMenuItem"
        Me.KarteToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.KarteToolStripMenuItem.Text = "Karte"
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        Me.ZoomToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ZoomToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ZoomToolStripMenuItem.Text = "Zoom +"
        '
        'ZoomToolStripMenuItem1
        '
        Me.ZoomToolStripMenuItem1.Name = "ZoomToolStripMenuItem1"
        Me.ZoomToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.ZoomToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.ZoomToolStripMenuItem1.Text = "Zoom -"
        '
        'TrackAufKarteAnzeigenToolStripMenuItem1
        '
        Me.TrackAufKarteAnzeigenToolStripMenuItem1.Name = "TrackAufKarteAnzeigenToolStripMenuItem1"
        Me.TrackAufKarteAnzeigenToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.TrackAufKarteAnzeigenToolStripMenuItem1.Text = "Track auf Karte Anzeigen"
        Me.TrackAufKarteAnzeigenToolStripMenuItem1.ToolTipText = "Aktueller Track auf Karte anzeigen"
        '
        'TrackAufKarteAnzeigenToolStripMenuItem
        '
        Me.TrackAufKarteAnzeigenToolStripMenuItem.Image = CType(resources.GetObject("TrackAufKarteAnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrackAufKarteAnzeigenToolStripMenuItem.Name = "TrackAufKarteAnzeigenToolStripMenuItem"
        Me.TrackAufKarteAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.TrackAufKarteAnzeigenToolStripMenuItem.Text = "Track auf Karte Anzeigen"
        Me.TrackAufKarteAnzeigenToolStripMenuItem.ToolTipText = "Aktueller Track auf Karte anzeigen"
        '
        'ReffereToolStripMenuItem
        '
        Me.ReffereToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LadenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ReffereToolStripMenuItem.Image = CType(resources.GetObject("ReffereToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReffereToolStripMenuItem.Name = "ReffereToolStripMenuItem"
        Me.ReffereToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ReffereToolStripMenuItem.Text = "Referenz-Track"
        '
        'LadenToolStripMenuItem
        '
        Me.LadenToolStripMenuItem.Image = CType(resources.GetObject("LadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LadenToolStripMenuItem.Name = "LadenToolStripMenuItem"
        Me.LadenToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.LadenToolStripMenuItem.Text = "Laden"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'RouteToolStripMenuItem
        '
        Me.RouteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem1, Me.PunktDurchKartenklickAnlegenToolStripMenuItem, Me.ErstellenToolStripMenuItem, Me.AlsRouteSpeichernToolStripMenuItem})
        Me.RouteToolStripMenuItem.Name = "RouteToolStripMenuItem"
        Me.RouteToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.RouteToolStripMenuItem.Text = "Route"
        '
        'NeuToolStripMenuItem1
        '
        Me.NeuToolStripMenuItem1.Image = CType(resources.GetObject("NeuToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.NeuToolStripMenuItem1.Name = "NeuToolStripMenuItem1"
        Me.NeuToolStripMenuItem1.Size = New System.Drawing.Size(287, 22)
        Me.NeuToolStripMenuItem1.Text = "Neu"
        '
        'PunktDurchKartenklickAnlegenToolStripMenuItem
        '
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem.Image = CType(resources.GetObject("PunktDurchKartenklickAnlegenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem.Name = "PunktDurchKartenklickAnlegenToolStripMenuItem"
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.PunktDurchKartenklickAnlegenToolStripMenuItem.Text = "Punkt durch Kartenklick anlegen"
        '
        'ErstellenToolStripMenuItem
        '
        Me.ErstellenToolStripMenuItem.Image = CType(resources.GetObject("ErstellenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ErstellenToolStripMenuItem.Name = "ErstellenToolStripMenuItem"
        Me.ErstellenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ErstellenToolStripMenuItem.Text = "Erstellen"
        '
        'AlsRouteSpeichernToolStripMenuItem
        '
        Me.AlsRouteSpeichernToolStripMenuItem.Image = CType(resources.GetObject("AlsRouteSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlsRouteSpeichernToolStripMenuItem.Name = "AlsRouteSpeichernToolStripMenuItem"
        Me.AlsRouteSpeichernToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.AlsRouteSpeichernToolStripMenuItem.Text = "Als Route speichern"
        '
        'GPSToolStripMenuItem1
        '
        Me.GPSToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GPSEinstellungenToolStripMenuItem, Me.DatenLadenToolStripMenuItem, Me.SetupToolStripMenuItem})
        Me.GPSToolStripMenuItem1.Name = "GPSToolStripMenuItem1"
        Me.GPSToolStripMenuItem1.Size = New System.Drawing.Size(80, 20)
        Me.GPSToolStripMenuItem1.Text = "GPS Logger"
        '
        'GPSEinstellungenToolStripMenuItem
        '
        Me.GPSEinstellungenToolStripMenuItem.Image = CType(resources.GetObject("GPSEinstellungenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GPSEinstellungenToolStripMenuItem.Name = "GPSEinstellungenToolStripMenuItem"
        Me.GPSEinstellungenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.GPSEinstellungenToolStripMenuItem.Text = "Live Daten"
        '
        'DatenLadenToolStripMenuItem
        '
        Me.DatenLadenToolStripMenuItem.Name = "DatenLadenToolStripMenuItem"
        Me.DatenLadenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.DatenLadenToolStripMenuItem.Text = "Daten Laden"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SetupToolStripMenuItem.Text = "Setup SkyTraq"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem1, Me.LizenzToolStripMenuItem, Me.KartentypToolStripMenuItem, Me.ÜberToolStripMenuItem, Me.DatenpfadEinstellenToolStripMenuItem, Me.AutoanpassungDerKarteToolStripMenuItem, Me.OrdnerAnzeigenToolStripMenuItem, Me.InitMapToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.EinstellungenToolStripMenuItem.Text = "System"
        '
        'EinstellungenToolStripMenuItem1
        '
        Me.EinstellungenToolStripMenuItem1.Image = CType(resources.GetObject("EinstellungenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EinstellungenToolStripMenuItem1.Name = "EinstellungenToolStripMenuItem1"
        Me.EinstellungenToolStripMenuItem1.Size = New System.Drawing.Size(207, 22)
        Me.EinstellungenToolStripMenuItem1.Text = "Einstellungen"
        '
        'LizenzToolStripMenuItem
        '
        Me.LizenzToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoftwareLizensierenToolStripMenuItem, Me.LizenzAnzeigenToolStripMenuItem})
        Me.LizenzToolStripMenuItem.Image = CType(resources.GetObject("LizenzToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LizenzToolStripMenuItem.Name = "LizenzToolStripMenuItem"
        Me.LizenzToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.LizenzToolStripMenuItem.Text = "Lizenz"
        Me.LizenzToolStripMenuItem.Visible = False
        '
        'SoftwareLizensierenToolStripMenuItem
        '
        Me.SoftwareLizensierenToolStripMenuItem.Image = CType(resources.GetObject("SoftwareLizensierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SoftwareLizensierenToolStripMenuItem.Name = "SoftwareLizensierenToolStripMenuItem"
        Me.SoftwareLizensierenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SoftwareLizensierenToolStripMenuItem.Text = "Software Lizensieren"
        '
        'LizenzAnzeigenToolStripMenuItem
        '
        Me.LizenzAnzeigenToolStripMenuItem.Image = CType(resources.GetObject("LizenzAnzeigenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LizenzAnzeigenToolStripMenuItem.Name = "LizenzAnzeigenToolStripMenuItem"
        Me.LizenzAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.LizenzAnzeigenToolStripMenuItem.Text = "Lizenz anzeigen"
        '
        'KartentypToolStripMenuItem
        '
        Me.KartentypToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OSMToolStripMenuItem, Me.BingToolStripMenuItem, Me.GoogleToolStripMenuItem, Me.SateliteToolStripMenuItem})
        Me.KartentypToolStripMenuItem.Name = "KartentypToolStripMenuItem"
        Me.KartentypToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.KartentypToolStripMenuItem.Text = "Kartentyp"
        '
        'OSMToolStripMenuItem
        '
        Me.OSMToolStripMenuItem.Name = "OSMToolStripMenuItem"
        Me.OSMToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.OSMToolStripMenuItem.Text = "OSM"
        '
        'BingToolStripMenuItem
        '
        Me.BingToolStripMenuItem.Name = "BingToolStripMenuItem"
        Me.BingToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.BingToolStripMenuItem.Text = "Bing"
        '
        'GoogleToolStripMenuItem
        '
        Me.GoogleToolStripMenuItem.Name = "GoogleToolStripMenuItem"
        Me.GoogleToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.GoogleToolStripMenuItem.Text = "Google"
        '
        'SateliteToolStripMenuItem
        '
        Me.SateliteToolStripMenuItem.Name = "SateliteToolStripMenuItem"
        Me.SateliteToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.SateliteToolStripMenuItem.Text = "Satelite"
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        Me.ÜberToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ÜberToolStripMenuItem.Text = "Über"
        '
        'DatenpfadEinstellenToolStripMenuItem
        '
        Me.DatenpfadEinstellenToolStripMenuItem.Name = "DatenpfadEinstellenToolStripMenuItem"
        Me.DatenpfadEinstellenToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.DatenpfadEinstellenToolStripMenuItem.Text = "Datenpfad Einstellen"
        '
        'AutoanpassungDerKarteToolStripMenuItem
        '
        Me.AutoanpassungDerKarteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JaToolStripMenuItem, Me.NeinToolStripMenuItem})
        Me.AutoanpassungDerKarteToolStripMenuItem.Name = "AutoanpassungDerKarteToolStripMenuItem"
        Me.AutoanpassungDerKarteToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.AutoanpassungDerKarteToolStripMenuItem.Text = "Autoanpassung der Karte"
        '
        'JaToolStripMenuItem
        '
        Me.JaToolStripMenuItem.Name = "JaToolStripMenuItem"
        Me.JaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.JaToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.JaToolStripMenuItem.Text = "Ja"
        '
        'NeinToolStripMenuItem
        '
        Me.NeinToolStripMenuItem.Checked = True
        Me.NeinToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NeinToolStripMenuItem.Name = "NeinToolStripMenuItem"
        Me.NeinToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.NeinToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.NeinToolStripMenuItem.Text = "Nein"
        '
        'OrdnerAnzeigenToolStripMenuItem
        '
        Me.OrdnerAnzeigenToolStripMenuItem.Name = "OrdnerAnzeigenToolStripMenuItem"
        Me.OrdnerAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.OrdnerAnzeigenToolStripMenuItem.Text = "Ordner Anzeigen"
        '
        'InitMapToolStripMenuItem
        '
        Me.InitMapToolStripMenuItem.Name = "InitMapToolStripMenuItem"
        Me.InitMapToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.InitMapToolStripMenuItem.Text = "Init Map"
        '
        'tsstatus
        '
        Me.tsstatus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrackbearbeitungBeendenToolStripMenuItem})
        Me.tsstatus.Name = "tsstatus"
        Me.tsstatus.Size = New System.Drawing.Size(22, 20)
        Me.tsstatus.Text = "."
        '
        'TrackbearbeitungBeendenToolStripMenuItem
        '
        Me.TrackbearbeitungBeendenToolStripMenuItem.Name = "TrackbearbeitungBeendenToolStripMenuItem"
        Me.TrackbearbeitungBeendenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TrackbearbeitungBeendenToolStripMenuItem.Text = "Trackbearbeitung beenden"
        '
        'tsgps
        '
        Me.tsgps.Name = "tsgps"
        Me.tsgps.Size = New System.Drawing.Size(25, 20)
        Me.tsgps.Text = " ."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.ToolStripButton10, Me.ToolStripButton7, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton11, Me.ToolStripSplitButton1, Me.ToolStripButton9, Me.ToolStripLabel1, Me.ToolStripButton4, Me.TSLZoom, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripLabel2, Me.ToolStripTextBox1, Me.txtref})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1033, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Datenbank öffnen"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Photoalbum öffnen"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "Neues Dokument anlegen"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "TAL Datei öffnen"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Aktuelle Daten speichern"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "GPX Track importieren"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Track bearbeiten"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LadenToolStripMenuItem1, Me.LöschenToolStripMenuItem1})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.ToolTipText = "Referenz-Track"
        '
        'LadenToolStripMenuItem1
        '
        Me.LadenToolStripMenuItem1.Image = CType(resources.GetObject("LadenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.LadenToolStripMenuItem1.Name = "LadenToolStripMenuItem1"
        Me.LadenToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.LadenToolStripMenuItem1.Text = "Laden"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Image = CType(resources.GetObject("LöschenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "Mit Bildern Synchronisieren"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripLabel1.Text = "              Kartenfunktionen:"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Zoom out"
        '
        'TSLZoom
        '
        Me.TSLZoom.Name = "TSLZoom"
        Me.TSLZoom.Size = New System.Drawing.Size(19, 22)
        Me.TSLZoom.Text = " 0 "
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Zoom in"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Ort nach Koordinaten suchen"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(71, 22)
        Me.ToolStripLabel2.Text = "TrackName:"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(200, 25)
        '
        'txtref
        '
        Me.txtref.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtref.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtref.Name = "txtref"
        Me.txtref.Size = New System.Drawing.Size(200, 25)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dg2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DG)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1033, 514)
        Me.SplitContainer1.SplitterDistance = 426
        Me.SplitContainer1.TabIndex = 2
        '
        'dg2
        '
        Me.dg2.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dg2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dg2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg2.ColumnHeadersVisible = False
        Me.dg2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11, Me.Column12})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg2.DefaultCellStyle = DataGridViewCellStyle11
        Me.dg2.Location = New System.Drawing.Point(3, 433)
        Me.dg2.Name = "dg2"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg2.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dg2.RowHeadersVisible = False
        Me.dg2.Size = New System.Drawing.Size(290, 52)
        Me.dg2.TabIndex = 0
        '
        'Column11
        '
        Me.Column11.HeaderText = "Data"
        Me.Column11.Name = "Column11"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Wert"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 150
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SSLabel, Me.tspoint, Me.SLlat, Me.SLlon, Me.stproxy})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 485)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(422, 25)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SSLabel
        '
        Me.SSLabel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSLabel.ForeColor = System.Drawing.Color.Blue
        Me.SSLabel.Name = "SSLabel"
        Me.SSLabel.Size = New System.Drawing.Size(88, 20)
        Me.SSLabel.Text = "Trackalyzer"
        '
        'tspoint
        '
        Me.tspoint.Name = "tspoint"
        Me.tspoint.Size = New System.Drawing.Size(19, 20)
        Me.tspoint.Text = "00"
        '
        'SLlat
        '
        Me.SLlat.Name = "SLlat"
        Me.SLlat.Size = New System.Drawing.Size(13, 20)
        Me.SLlat.Text = "0"
        '
        'SLlon
        '
        Me.SLlon.Name = "SLlon"
        Me.SLlon.Size = New System.Drawing.Size(13, 20)
        Me.SLlon.Text = "0"
        '
        'stproxy
        '
        Me.stproxy.Name = "stproxy"
        Me.stproxy.Size = New System.Drawing.Size(45, 20)
        Me.stproxy.Text = "stproxy"
        '
        'DG
        '
        Me.DG.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column8, Me.Column9, Me.Column5, Me.Column6, Me.Column10, Me.Column7, Me.EditID, Me.Column13, Me.Column14})
        Me.DG.ContextMenuStrip = Me.ContextMenuStrip3
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG.DefaultCellStyle = DataGridViewCellStyle15
        Me.DG.GridColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DG.Location = New System.Drawing.Point(3, 1)
        Me.DG.MultiSelect = False
        Me.DG.Name = "DG"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DG.RowHeadersVisible = False
        Me.DG.Size = New System.Drawing.Size(296, 221)
        Me.DG.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Zeit"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Lat"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "Lon"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "Höhe"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Strecke"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "TimeStep"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Geschwindigkeit"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "  Beschleunigung"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 80
        '
        'Column10
        '
        Me.Column10.HeaderText = "Strecke Total"
        Me.Column10.Name = "Column10"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Bemerkung"
        Me.Column7.Name = "Column7"
        '
        'EditID
        '
        Me.EditID.HeaderText = "ID"
        Me.EditID.Name = "EditID"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Strecke3D"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "BILD"
        Me.Column14.Name = "Column14"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DetailToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(105, 26)
        '
        'DetailToolStripMenuItem
        '
        Me.DetailToolStripMenuItem.Name = "DetailToolStripMenuItem"
        Me.DetailToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.DetailToolStripMenuItem.Text = "Detail"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtdist)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtw)
        Me.SplitContainer2.Panel1.Controls.Add(Me.txtn)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GMap1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GR1)
        Me.SplitContainer2.Size = New System.Drawing.Size(603, 514)
        Me.SplitContainer2.SplitterDistance = 186
        Me.SplitContainer2.TabIndex = 0
        '
        'txtdist
        '
        Me.txtdist.Location = New System.Drawing.Point(165, 5)
        Me.txtdist.Name = "txtdist"
        Me.txtdist.Size = New System.Drawing.Size(90, 20)
        Me.txtdist.TabIndex = 4
        '
        'txtw
        '
        Me.txtw.Location = New System.Drawing.Point(79, 5)
        Me.txtw.Name = "txtw"
        Me.txtw.Size = New System.Drawing.Size(70, 20)
        Me.txtw.TabIndex = 3
        '
        'txtn
        '
        Me.txtn.Location = New System.Drawing.Point(3, 5)
        Me.txtn.Name = "txtn"
        Me.txtn.Size = New System.Drawing.Size(70, 20)
        Me.txtn.TabIndex = 2
        '
        'GMap1
        '
        Me.GMap1.AutoScroll = True
        Me.GMap1.BackColor = System.Drawing.Color.Red
        Me.GMap1.Bearing = 0!
        Me.GMap1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GMap1.CanDragMap = True
        Me.GMap1.EmptyTileColor = System.Drawing.Color.Navy
        Me.GMap1.GrayScaleMode = False
        Me.GMap1.HelperLineOption = GMap.NET.WindowsForms.HelperLineOptions.DontShow
        Me.GMap1.LevelsKeepInMemmory = 5
        Me.GMap1.Location = New System.Drawing.Point(3, 5)
        Me.GMap1.MarkersEnabled = True
        Me.GMap1.MaxZoom = 19
        Me.GMap1.MinZoom = 2
        Me.GMap1.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        Me.GMap1.Name = "GMap1"
        Me.GMap1.NegativeMode = False
        Me.GMap1.PolygonsEnabled = True
        Me.GMap1.RetryLoadTile = 0
        Me.GMap1.RoutesEnabled = True
        Me.GMap1.ScaleMode = GMap.NET.WindowsForms.ScaleModes.[Integer]
        Me.GMap1.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GMap1.ShowTileGridLines = False
        Me.GMap1.Size = New System.Drawing.Size(465, 146)
        Me.GMap1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.GMap1, "Kartendarstellung")
        Me.GMap1.Zoom = 0.0R
        '
        'GR1
        '
        Me.GR1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.GR1.Cursors.AddRange(New NationalInstruments.UI.XYCursor() {Me.XyCursor1})
        Me.GR1.Location = New System.Drawing.Point(3, 3)
        Me.GR1.Name = "GR1"
        Me.GR1.PlotAreaColor = System.Drawing.Color.White
        Me.GR1.Plots.AddRange(New NationalInstruments.UI.ScatterPlot() {Me.ScatterPlot1, Me.ScatterPlot2, Me.ScatterPlot3})
        Me.GR1.Size = New System.Drawing.Size(487, 226)
        Me.GR1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.GR1, "Diagramdarstellung zur Anzeige der Statistikwerte")
        Me.GR1.UseColorGenerator = True
        Me.GR1.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.GR1.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeichernToolStripMenuItem2})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(127, 26)
        '
        'SpeichernToolStripMenuItem2
        '
        Me.SpeichernToolStripMenuItem2.Name = "SpeichernToolStripMenuItem2"
        Me.SpeichernToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.SpeichernToolStripMenuItem2.Text = "Speichern"
        '
        'XyCursor1
        '
        Me.XyCursor1.Color = System.Drawing.Color.LightGray
        Me.XyCursor1.LabelVisible = True
        Me.XyCursor1.Plot = Me.ScatterPlot1
        Me.XyCursor1.SnapMode = CType(2, NationalInstruments.UI.CursorSnapMode)
        '
        'ScatterPlot1
        '
        Me.ScatterPlot1.LineColor = System.Drawing.Color.MediumBlue
        Me.ScatterPlot1.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot1.PointColor = System.Drawing.Color.SlateBlue
        Me.ScatterPlot1.XAxis = Me.XAxis1
        Me.ScatterPlot1.YAxis = Me.YAxis1
        '
        'ScatterPlot2
        '
        Me.ScatterPlot2.PointColor = System.Drawing.Color.OrangeRed
        Me.ScatterPlot2.XAxis = Me.XAxis1
        Me.ScatterPlot2.YAxis = Me.YAxis1
        '
        'ScatterPlot3
        '
        Me.ScatterPlot3.LineColor = System.Drawing.Color.DarkSeaGreen
        Me.ScatterPlot3.LineColorPrecedence = NationalInstruments.UI.ColorPrecedence.UserColor
        Me.ScatterPlot3.PointColor = System.Drawing.Color.ForestGreen
        Me.ScatterPlot3.XAxis = Me.XAxis1
        Me.ScatterPlot3.YAxis = Me.YAxis1
        '
        'CMSMarkerEDIT
        '
        Me.CMSMarkerEDIT.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerschiebenToolStripMenuItem, Me.LöscheTrackNachDiesemPunktToolStripMenuItem, Me.LöscheTrackVorDiesemPunktToolStripMenuItem, Me.TrackpunktLöschenToolStripMenuItem, Me.LöscheSichtbareMarkerToolStripMenuItem, Me.BeschreibungAngebenToolStripMenuItem, Me.BildHinzufügenToolStripMenuItem})
        Me.CMSMarkerEDIT.Name = "ContextMenuStrip1"
        Me.CMSMarkerEDIT.Size = New System.Drawing.Size(252, 158)
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Image = CType(resources.GetObject("VerschiebenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.VerschiebenToolStripMenuItem.Text = "Verschieben"
        '
        'LöscheTrackNachDiesemPunktToolStripMenuItem
        '
        Me.LöscheTrackNachDiesemPunktToolStripMenuItem.Image = CType(resources.GetObject("LöscheTrackNachDiesemPunktToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöscheTrackNachDiesemPunktToolStripMenuItem.Name = "LöscheTrackNachDiesemPunktToolStripMenuItem"
        Me.LöscheTrackNachDiesemPunktToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LöscheTrackNachDiesemPunktToolStripMenuItem.Text = "Lösche Track ab diesem Punkt"
        '
        'LöscheTrackVorDiesemPunktToolStripMenuItem
        '
        Me.LöscheTrackVorDiesemPunktToolStripMenuItem.Image = CType(resources.GetObject("LöscheTrackVorDiesemPunktToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöscheTrackVorDiesemPunktToolStripMenuItem.Name = "LöscheTrackVorDiesemPunktToolStripMenuItem"
        Me.LöscheTrackVorDiesemPunktToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LöscheTrackVorDiesemPunktToolStripMenuItem.Text = "Lösche Track bis zu diesem Punkt"
        '
        'TrackpunktLöschenToolStripMenuItem
        '
        Me.TrackpunktLöschenToolStripMenuItem.Image = CType(resources.GetObject("TrackpunktLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrackpunktLöschenToolStripMenuItem.Name = "TrackpunktLöschenToolStripMenuItem"
        Me.TrackpunktLöschenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.TrackpunktLöschenToolStripMenuItem.Text = "Trackpunkt löschen"
        '
        'LöscheSichtbareMarkerToolStripMenuItem
        '
        Me.LöscheSichtbareMarkerToolStripMenuItem.Image = CType(resources.GetObject("LöscheSichtbareMarkerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöscheSichtbareMarkerToolStripMenuItem.Name = "LöscheSichtbareMarkerToolStripMenuItem"
        Me.LöscheSichtbareMarkerToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LöscheSichtbareMarkerToolStripMenuItem.Text = "Lösche Sichtbare Marker"
        '
        'BeschreibungAngebenToolStripMenuItem
        '
        Me.BeschreibungAngebenToolStripMenuItem.Image = CType(resources.GetObject("BeschreibungAngebenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeschreibungAngebenToolStripMenuItem.Name = "BeschreibungAngebenToolStripMenuItem"
        Me.BeschreibungAngebenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.BeschreibungAngebenToolStripMenuItem.Text = "Beschreibung angeben"
        '
        'BildHinzufügenToolStripMenuItem
        '
        Me.BildHinzufügenToolStripMenuItem.Image = CType(resources.GetObject("BildHinzufügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BildHinzufügenToolStripMenuItem.Name = "BildHinzufügenToolStripMenuItem"
        Me.BildHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.BildHinzufügenToolStripMenuItem.Text = "Bild hinzufügen"
        '
        'LöscheNichtSichtbareMarkerToolStripMenuItem
        '
        Me.LöscheNichtSichtbareMarkerToolStripMenuItem.Image = CType(resources.GetObject("LöscheNichtSichtbareMarkerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöscheNichtSichtbareMarkerToolStripMenuItem.Name = "LöscheNichtSichtbareMarkerToolStripMenuItem"
        Me.LöscheNichtSichtbareMarkerToolStripMenuItem.Size = New System.Drawing.Size(234, 22)
        Me.LöscheNichtSichtbareMarkerToolStripMenuItem.Text = "Lösche Nicht sichtbare Marker"
        '
        'frmmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1033, 563)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmmain"
        Me.Text = "TheTrackAlyzer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dg2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.GR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.XyCursor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMSMarkerEDIT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
