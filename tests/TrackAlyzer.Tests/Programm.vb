' Test helper: the program's start with a data folder of its own, and small track files.
Imports System.Globalization

Friend Module Programm
    Public Daten As String
    Private Gestartet As Boolean

    ''' <summary>Starts frmmain once through its Load, with a chosen data folder holding "Allgemein" and "Urlaub".</summary>
    Public Sub Starten()
        If Gestartet Then Exit Sub
        Gestartet = True
        Daten = Path.Combine(Path.GetTempPath(), "trackalyzer-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Path.Combine(Daten, "Allgemein"))
        Directory.CreateDirectory(Path.Combine(Daten, "Urlaub"))
        File.WriteAllText(Path.Combine(Application.StartupPath, "ok.txt"), "ok")
        Run(Sub()
                TrackAlyzer.My.MySettings.Default.Datapfad = Daten
                TrackAlyzer.My.MySettings.Default.ORDNER = ""
                TrackAlyzer.My.MySettings.Default.Save()
                Main.Show()
            End Sub)
    End Sub

    ''' <summary>A GPX file of n track points 0.001° of latitude (111.2 m) and 10 s apart.</summary>
    Public Function GpxDatei(name As String, n As Integer, Optional extra As String = "") As String
        Dim s As New Text.StringBuilder("<?xml version='1.0'?><gpx version='1.1'><trk><trkseg>")
        For i As Integer = 0 To n - 1
            s.AppendFormat(CultureInfo.InvariantCulture, "<trkpt lat='{0}' lon='8.5'><ele>{1}</ele><time>2020-05-01T10:00:{2:00}Z</time></trkpt>", 49 + i * 0.001, 100 + i, i * 10)
        Next
        s.Append("</trkseg></trk>" & extra & "</gpx>")
        Dim datei As String = Path.Combine(Daten, name)
        File.WriteAllText(datei, s.ToString())
        Return datei
    End Function

    ''' <summary>Loads a GPX file as the import does, without its message box.</summary>
    Public Sub GpxLaden(datei As String)
        Main.ReadGPX(datei)
        Main.CalcGPX(False)
        Main.AddTrackToMap()
        Main.ReadCords()
    End Sub
End Module
