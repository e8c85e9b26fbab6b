' Holds program-wide state as module-level variables: the settings record ss that ReadCFG fills
' and WriteSettings persists, GMap.NET overlays and markers shared between forms, and results of
' the calculations, such as MeasuredBearing from the distance functions.
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Module Trackalyzer_Values
    ''' <summary>
    ''' Field order matches the eight lines of cfg.txt; only ProxyPort is numeric, so a non-numeric
    ''' port line makes ReadCFG stop there.
    ''' </summary>
    Public Structure Sets

        Public HomeLat As String
        Public HomeLon As String
        Public Kartentyp As String
        Public geschwindigkeit As String
        Public Entfernung As String
        Public ProxyUse As Boolean
        Public ProxyIP As String
        Public ProxyPort As Integer

    End Structure
    Public Structure TRDATA
        Public Zeit As String
        Public Datum As String
        Public ELE As Integer
    End Structure
    Public ss As Sets

    Public MoveMap As Boolean
    Public HomeCords As String
    Public HomeCordsLAT As String
    Public CurrentFilename As String
    Public Databasefile As String
    Public Version As String
    Public CurrentFileType As String
    Public DataPfad As String
    ''' <summary>
    ''' Each overlay is created once with a fixed id and lives for the whole run.
    ''' </summary>
    Public TOP_DEFAULT As New GMapOverlay("TOP_DEFAULT")
    Public TOP_MARKER As New GMapOverlay("TOP_MARKER")
    Public TOP_TRACKS As New GMapOverlay("TOP_TRACKS")
    Public TOP_backs As New GMapOverlay("TOP_backs")
    Public TOP_EDIT As New GMapOverlay("TOP_EDIT")
    Public TOP_POI As New GMapOverlay("TOP_POIT")
    Public TOP_GPS As New GMapOverlay("TOP_GPS")
    Public Typ As String
    Public DiagramMode As String
    Public FilterTyp As String
    Public Lizenz As Boolean
    Public TODO As String
    Public ORDNER As String
    Public LoadedGPXFile As String

    Public MeasuredBearing As Double

    Public Distance_TOTAL As Double
    Public Distance_DIRECT As Double

    Public Zeit_TOTAL As String

    Public LTEXT As String
    Public RefPoint As New PointLatLng
    ''' <summary>
    ''' All markers start at RefPoint, the default PointLatLng, until code moves them.
    ''' </summary>
    Public ccc As New GMarkerGoogle(RefPoint, GMarkerGoogleType.blue_pushpin)
    Public MainMarker As New GMarkerGoogle(RefPoint, GMarkerGoogleType.blue_pushpin)
    Public RMarker As New GMarkerGoogle(RefPoint, GMarkerGoogleType.blue_pushpin)
    Public GPSMarker As New GMarkerGoogle(RefPoint, GMarkerGoogleType.red)
    Public CurrentMarkerId As Integer
End Module
