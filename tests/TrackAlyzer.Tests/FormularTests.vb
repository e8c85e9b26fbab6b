Imports TrackAlyzer

Public Class FormularTests

    ''' <summary>
    ''' Opens the settings, sets the distance unit, km/h for speed, the map type and the port, and
    ''' saves. The defaults, 8080 and "OSM", restore the usual settings.
    ''' </summary>
    Private Sub Einheit(wert As String, Optional port As String = "8080", Optional karte As String = "OSM")
        Main.EinstellungenToolStripMenuItem1.PerformClick()
        Dim s As frmsettings = Formen.frmsettings
        s.cmbEntfernung.Text = wert
        s.cmbgeschwindigkeit.Text = "km/h"
        s.cmbKartentyp.Text = karte
        s.txtport.Text = port
        s.cmdSpeichern.PerformClick()
    End Sub

    <Fact>
    Public Sub EinstellungenAendernDieEinheitDerBerechnung()
        Starten()
        Run(Sub()
                Try
                    Einheit("m")
                    Assert.Equal("m", Trackalyzer_Values.ss.Entfernung)
                    Main.OFD.FileName = GpxDatei("einheit.gpx", 5)
                    Main.GPXToolStripMenuItem1.PerformClick()
                    ' Four intervals of 111.2 m give 444.8 m.
                    Assert.Equal(444.8, Trackalyzer_Values.Distance_TOTAL, 1)
                    Assert.Equal("Strecke [m]", Main.DG.Columns(4).HeaderText)
                    ' The speed keeps its own unit: 111.2 m in 10 s is 40.03 km/h.
                    Assert.Equal("Geschwindigkeit [km/h]", Main.DG.Columns(6).HeaderText)
                    Assert.Equal(40.03, Trackalyzer_Functions.MakeZahl(Main.DG.Item(6, 2).Value), 2)
                    Assert.EndsWith(" km/h", Main.dg2.Item(1, 4).Value)
                    ' A port that is not a number is refused and cfg.txt keeps the unit.
                    Einheit("km", "abc")
                    Formen.frmsettings.Close()
                    ' ReadCFG reloads from cfg.txt, so "m" still being set shows that the refused
                    ' save wrote nothing.
                    Trackalyzer_FileSystem.ReadCFG()
                    Assert.Equal("m", Trackalyzer_Values.ss.Entfernung)
                    ' A cfg.txt cut short is reported and closed, so the settings are written again below.
                    File.WriteAllLines(Path.Combine(Application.StartupPath, "cfg.txt"), {"N49 0.000", "E008 30.000"})
                    Trackalyzer_FileSystem.ReadCFG()
                Finally
                    ' The Finally resets the unit to km even when an assertion above throws, so
                    ' cfg.txt is left with the default for other tests.
                    Einheit("km")
                End Try
                Assert.Equal("km", Trackalyzer_Values.ss.Entfernung)
            End Sub)
    End Sub

    <Fact>
    Public Sub GespeicherterKartentypGiltBeimStart()
        Starten()
        Run(Sub()
                Try
                    ' "Satelite" is spelled as the combo box item is, and it selects the Bing
                    ' hybrid provider.
                    Einheit("km", , "Satelite")
                    Assert.Same(GMap.NET.MapProviders.BingHybridMapProvider.Instance, Main.GMap1.MapProvider)
                    ' A new, shown frmmain reads the saved map type when it starts; Using disposes
                    ' it afterwards.
                    Using neu As New frmmain
                        neu.Show()
                        Assert.Same(GMap.NET.MapProviders.BingHybridMapProvider.Instance, neu.GMap1.MapProvider)
                    End Using
                Finally
                    Einheit("km")
                End Try
                ' "OSM" selects OpenCycleMapProvider.
                Assert.Same(GMap.NET.MapProviders.OpenCycleMapProvider.Instance, Main.GMap1.MapProvider)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZeitstempelVerschieben()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("zeit.gpx", 3))
                Main.ErweiterteTrackbearbeitungToolStripMenuItem.PerformClick()
                ' Text that is not a time span shifts nothing, so row 1 keeps 10:00:10.
                Formen.TrackEdit.txtOffset.Text = "zwei Stunden"
                Formen.TrackEdit.cmdVerschieben.PerformClick()
                Assert.Equal("2020-05-01 10:00:10", Main.DG.Item(0, 1).Value)
                ' "-01:00:00" moves every row back one hour: 10:00:00 becomes 09:00:00.
                Formen.TrackEdit.txtOffset.Text = "-01:00:00"
                Formen.TrackEdit.cmdVerschieben.PerformClick()
                Assert.Equal("2020-05-01 09:00:00", Main.DG.Item(0, 0).Value)
                Assert.Equal("2020-05-01 09:00:20", Main.DG.Item(0, 2).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub NmeaZeilenWerdenZuTrackpunkten()
        Starten()
        Run(Sub()
                Main.DG.Rows.Clear()
                ' The GSV sentence adds no row, and the RMC sentence supplies the date.
                Main.ReadNMEA(New List(Of String) From {
                    "$GPRMC,123519,A,4807.038,N,01131.000,E,022.4,084.4,230394,003.1,W*6A",
                    "$GPGGA,123519,4807.038,N,01131.000,E,1,08,0.9,545.4,M,46.9,M,,*47",
                    "$GPGSV,2,1,08,01,40,083,46,02,17,308,41,12,07,344,39,14,22,228,45*75",
                    "$GPGGA,123529,4807.538,N,01131.600,E,1,08,0.9,546.0,M,46.9,M,,*47"})
                Assert.Equal(2, Main.DG.Rows.Count - 1)
                ' 230394 is 23 March, and the two-digit year 94 is expected as 2094.
                Assert.Equal("2094-03-23 12:35:19", Main.DG.Item(0, 0).Value)
                ' 4807.038 is 48 + 7.038/60 = 48.1173, and 01131.600 is 11 + 31.6/60 = 11.5267.
                Assert.Equal(48.1173, Trackalyzer_Functions.MakeZahl(Main.DG.Item(1, 0).Value), 4)
                Assert.Equal(11.5267, Trackalyzer_Functions.MakeZahl(Main.DG.Item(2, 1).Value), 4)
                Assert.Equal("546", Main.DG.Item(3, 1).Value)
                ' Computed as the NMEA import computes: 1.187 km in 10 s (427.4 km/h), its acceleration and 3D distance.
                Assert.Equal(42.74, CDbl(Main.DG.Item(7, 1).Value), 2)
                ' 0.5′ of latitude is about 926.6 m and 0.6′ of longitude at 48.1° about 742 m;
                ' with 0.6 m of climb, √(926.6² + 742²) ≈ 1187 m.
                Assert.Equal(1.187, CDbl(Main.DG.Item(11, 1).Value), 3)
                ' Without a serial device the logger's port can't be opened; that is reported.
                Main.DatenLadenToolStripMenuItem.PerformClick()
                Formen.LoadData.cmbport.Text = "/dev/ttyGIBTESNICHT"
                Formen.LoadData.cmdLaden.PerformClick()
                ' The last entry in Meldungen holds the report about the port.
                Assert.Contains("/dev/ttyGIBTESNICHT kann nicht geöffnet werden", Meldungen(Meldungen.Count - 1))
                Assert.Equal(2, Main.DG.Rows.Count - 1)
                Formen.LoadData.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StreckenpunktDurchKoordinaten()
        Starten()
        Run(Sub()
                Main.NeuToolStripMenuItem1.PerformClick()
                Main.TSMPcor.PerformClick()
                Assert.Equal(1, Main.DG.Rows.Count - 1)
                ' 12.123/60 = 0.20205 and 59.222/60 = 0.98703.
                Assert.Equal(49.20205, Main.DG.Item(1, 0).Value, 5)
                Assert.Equal(7.98703, Main.DG.Item(2, 0).Value, 5)
                ' Cancel adds no point.
                Main.TSMPcor.PerformClick()
                Assert.Equal(1, Main.DG.Rows.Count - 1)
            End Sub, "N49 12.123; E007 59.222", "")
    End Sub
End Class
