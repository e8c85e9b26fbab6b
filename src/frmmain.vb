' Declares the main window, which combines a menu bar, a tool strip, a status strip, nested split
' containers holding a data grid, a GMap.NET map control and a National Instruments scatter graph
' with three plots and a cursor. The class is partial and marked as designer-generated, and the
' constructor runs InitializeComponent to create and wire these controls. Beyond the controls it
' keeps three pieces of form state: one map point and two dictionaries from keys to map points,
' one keyed by strings and one by doubles.
Option Strict Off

Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so any Handles clause follows whatever object the
    ''' field currently holds. Each field is Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnsichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DG As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' GMap.NET map surface. The PointLatLng values held in the fields below are in the latitude
    ''' and longitude form this control works with.
    ''' </summary>
    Friend WithEvents GMap1 As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' The plots, axes and cursor declared after this are separate fields, so code can reach a
    ''' single plot directly without going through the graph's collections.
    ''' </summary>
    Friend WithEvents GR1 As NationalInstruments.UI.WindowsForms.ScatterGraph
    Friend WithEvents ScatterPlot1 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLZoom As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The file name can only be read once ShowDialog has returned OK; after a cancel it must not
    ''' be used.
    ''' </summary>
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SSLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GPXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XyCursor1 As NationalInstruments.UI.XYCursor
    Friend WithEvents ScatterPlot2 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents ScatterPlot3 As NationalInstruments.UI.ScatterPlot
    Friend WithEvents DiagrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WegÜberZeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeschwindigkeitÜberZeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HöheÜberZeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeschleunigungÜberZeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HöhenprofilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tspoint As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents KarteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlsRouteSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöscheSichtbareMarkerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöscheSichtbareMarkerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KartenansichtSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BildbetrachterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HauptordnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllgemeinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnerAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackDerDatenbankHinzufügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SateliteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöscheNichtSichtbareMarkerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' PointLatLng is a structure, so this holds latitude 0 and longitude 0 until something assigns
    ''' it, and it can never be Nothing.
    ''' </summary>
    Dim TP As PointLatLng
    ''' <summary>
    ''' Class-level fields get no type inference, so this field is typed Object and holds the
    ''' dictionary at run time. Every call on it is late-bound, which compiles only because Option
    ''' Strict is Off. A duplicate key makes Add throw, while assigning through the indexer
    ''' overwrites the old point.
    ''' </summary>
    Dim messdaten = New Dictionary(Of String, PointLatLng)
    ''' <summary>
    ''' Also typed Object and late-bound. Keys are Doubles compared exactly, so two values that
    ''' differ only by rounding, such as 0.1 + 0.2 and 0.3, become separate entries.
    ''' </summary>
    Dim WEGmessdaten = New Dictionary(Of Double, PointLatLng)

    ''' <summary>
    ''' InitializeComponent must come first, because until it runs every control field is still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
