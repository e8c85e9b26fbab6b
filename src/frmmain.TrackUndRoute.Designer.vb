Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TrackAufKarteAnzeigenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackAufKarteAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPtrackStarten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPTrackBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSMarkerEDIT As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VerschiebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöscheTrackNachDiesemPunktToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöscheTrackVorDiesemPunktToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackpunktLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BeschreibungAngebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NeueRouteErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeueRouteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPclick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPcor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMPcreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SLlat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SLlon As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GPXToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NMEAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SpeichernToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LizenzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareLizensierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LizenzAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KartentypToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OSMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Weg3DÜberZeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Weg3DÜberWeg2DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stproxy As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsstatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackbearbeitungBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
