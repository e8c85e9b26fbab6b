Imports TrackAlyzer

Public Class DateiTests

    <Fact>
    Public Sub NmeaDateiImportieren()
        Starten()
        Run(Sub()
                Dim datei As String = Path.Combine(Daten, "log.nmea")
                ' The RMC sentence supplies the date 2020-05-01, and the three GGA sentences give
                ' the points. A latitude of 4900.060 is 49° 0.060′, i.e. 49.001°.
                File.WriteAllLines(datei, {"$GPRMC,100000,A,4900.000,N,00830.000,E,0.0,0.0,010520,,*00",
                                           "$GPGGA,100000,4900.000,N,00830.000,E,1,08,0.9,100.0,M,46.9,M,,*47",
                                           "$GPGGA,100010,4900.060,N,00830.000,E,1,08,0.9,101.0,M,46.9,M,,*47",
                                           "$GPGGA,100020,4900.120,N,00830.000,E,1,08,0.9,102.0,M,46.9,M,,*47"})
                Main.OFD.FileName = datei
                Main.NMEAToolStripMenuItem.PerformClick()
                ' Three GGA sentences give three rows. They span 0.002° of latitude, about 222.4
                ' m, which is the 0.2224 km total.
                Assert.Equal(3, Main.DG.Rows.Count - 1)
                Assert.Equal("2020-05-01 10:00:20", Main.DG.Item(0, 2).Value)
                Assert.Equal(0.2224, Trackalyzer_Values.Distance_TOTAL, 3)
                Assert.Equal(3, Trackalyzer_Values.TOP_TRACKS.Routes(0).Points.Count)
                ' A sentence cut short is reported; its file is closed, so the next import reads.
                File.WriteAllLines(Path.Combine(Daten, "kurz.nmea"), {"$GPRMC,100000,A"})
                Main.OFD.FileName = Path.Combine(Daten, "kurz.nmea")
                Main.NMEAToolStripMenuItem.PerformClick()
                Main.OFD.FileName = datei
                Main.NMEAToolStripMenuItem.PerformClick()
                ' Three rows again rather than six: a new import replaces the old track instead of
                ' appending to it.
                Assert.Equal(3, Main.DG.Rows.Count - 1)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportBerechnetGeschwindigkeitBeschleunigungUndSuedWest()
        Starten()
        Run(Sub()
                ' Five points 111.2 m and 10 s apart: a steady speed.
                Main.OFD.FileName = GpxDatei("rechnen.gpx", 5)
                Main.GPXToolStripMenuItem1.PerformClick()
                Dim tempo As Double = Trackalyzer_Functions.MakeZahl(Main.DG.Item(6, 1).Value)
                ' 111.2 m in 10 s is 11.12 m/s, and 11.12 × 3.6 gives 40.03 km/h.
                Assert.Equal(40.03, tempo, 2)
                ' The first row has no predecessor, so its speed is 0.
                Assert.Equal(0.0, CDbl(Main.DG.Item(6, 0).Value))
                ' Row 4 of dg2 is expected to show the speed with its unit, and row 3 the number
                ' of points, 5.
                Assert.Equal(Format(tempo, "0.000") & " km/h", Main.dg2.Item(1, 4).Value)
                Assert.Equal(5, Main.dg2.Item(1, 3).Value)
                ' Row 1's acceleration is the rise from 0 to tempo over 10 s, tempo / 10. Row 4
                ' follows a steady speed, so its value is 0.
                Assert.Equal(tempo / 10, CDbl(Main.DG.Item(7, 1).Value), 6)
                Assert.Equal(0.0, CDbl(Main.DG.Item(7, 4).Value), 4)
                ' South and west give negative numbers, also where the decimal separator is a dot.
                Dim kultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                ' The invariant culture forces a dot as decimal separator during the click. The
                ' previous culture is restored right after it.
                Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
                Main.ToolStripButton6.PerformClick()
                Threading.Thread.CurrentThread.CurrentCulture = kultur
                ' 51.000 minutes are 0.85° and 39.000 minutes are 0.65°. S and W make both values
                ' negative.
                Assert.Equal(-33.85, Main.GMap1.Position.Lat, 5)
                Assert.Equal(-70.65, Main.GMap1.Position.Lng, 5)
            End Sub, "", "", "S33 51.000; W070 39.000")
    End Sub

    <Fact>
    Public Sub SpeichernUnterUndOeffnen()
        Starten()
        Run(Sub()
                ' The file type comes from the file name, also in a folder whose name has a dot and a space.
                Dim ordner As String = Path.Combine(Daten, "max. muster")
                Directory.CreateDirectory(ordner)
                GpxLaden(GpxDatei("speichern.gpx", 4))
                Main.DG.Item(9, 1).Value = "Weg & Steg <1>"
                For Each endung As String In {"gpx", "tal", "csv"}
                    Main.SFD.FileName = Path.Combine(ordner, "kopie." & endung)
                    Main.SpeichernUnterToolStripMenuItem.PerformClick()
                    ' Each save sets the window title to the saved path.
                    Assert.Equal("Trackalyzer - " & Main.SFD.FileName, Main.Text)
                Next
                ' The GPX file writes coordinates with a dot, whatever the culture.
                Assert.Contains("<trkpt lat='49.003' lon='8.5'>", File.ReadAllText(Path.Combine(ordner, "kopie.gpx")))
                ' Four points give five lines, one line more than there are rows.
                Assert.Equal(5, File.ReadAllLines(Path.Combine(ordner, "kopie.csv")).Length)
                ' A cancelled dialog saves nothing.
                File.Delete(Main.SFD.FileName)
                Main.SpeichernUnterToolStripMenuItem.PerformClick()
                Assert.False(File.Exists(Main.SFD.FileName))
                ' The description is read back as written.
                Main.ReadGPX(Path.Combine(ordner, "kopie.gpx"))
                ' The "&" and "<" in the description have to survive being written to XML and read
                ' back.
                Assert.Equal("Weg & Steg <1>", Main.DG.Item(9, 3).Value)
                Main.NeuToolStripMenuItem.PerformClick()
                Assert.Equal(0, Main.DG.Rows.Count - 1)
                Assert.Equal(0, Trackalyzer_Values.TOP_TRACKS.Routes.Count)
                Main.OFD.FileName = Path.Combine(ordner, "kopie.tal")
                Main.ÖffnenToolStripMenuItem.PerformClick()
                Assert.Equal(4, Main.DG.Rows.Count - 1)
                Assert.Equal("49.003", Main.DG.Item(1, 3).Value)
                ' Three intervals of 0.1112 km give 0.3336 km.
                Assert.Equal(0.3336, Trackalyzer_Values.Distance_TOTAL, 3)
                ' Speichern overwrites the opened .tal file.
                Main.DG.Rows.RemoveAt(3)
                Main.SpeichernToolStripMenuItem.PerformClick()
                ' After RemoveAt three rows remain, and the file again has one line more than
                ' there are rows.
                Assert.Equal(4, File.ReadAllLines(Path.Combine(ordner, "kopie.tal")).Length)
                ' A file with a line cut short is reported and closed again.
                File.AppendAllText(Path.Combine(ordner, "kopie.tal"), "2020-05-01 10:00:40;49,004" & vbCrLf)
                Main.ÖffnenToolStripMenuItem.PerformClick()
                ' This delete can only succeed once the file is no longer held open.
                File.Delete(Path.Combine(ordner, "kopie.tal"))
                ' A cancelled import keeps the track.
                GpxLaden(GpxDatei("weg.gpx", 2))
                File.Delete(Main.OFD.FileName)
                Main.ToolStripButton3.PerformClick()
                ' The two rows from weg.gpx are still in the grid.
                Assert.Equal(2, Main.DG.Rows.Count - 1)
            End Sub, "", "", "", "Abbrechen", "Ja", "", "", "Ja", "", "", "Abbrechen")
    End Sub
End Class
