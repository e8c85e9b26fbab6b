Imports TrackAlyzer

Public Class FormularTests

    Private Sub Einheit(wert As String, Optional port As String = "8080")
        Main.EinstellungenToolStripMenuItem1.PerformClick()
        Dim s As frmsettings = Formen.frmsettings
        s.cmbEntfernung.Text = wert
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
                    GpxLaden(GpxDatei("einheit.gpx", 5))
                    Assert.Equal(444.8, Trackalyzer_Values.Distance_TOTAL, 1)
                    Assert.Equal("Strecke [m]", Main.DG.Columns(4).HeaderText)
                    ' A port that is not a number is refused and cfg.txt keeps the unit.
                    Einheit("km", "abc")
                    Formen.frmsettings.Close()
                    Trackalyzer_FileSystem.ReadCFG()
                    Assert.Equal("m", Trackalyzer_Values.ss.Entfernung)
                Finally
                    Einheit("km")
                End Try
                Assert.Equal("km", Trackalyzer_Values.ss.Entfernung)
            End Sub)
    End Sub

    <Fact>
    Public Sub ZeitstempelVerschieben()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("zeit.gpx", 3))
                Main.ErweiterteTrackbearbeitungToolStripMenuItem.PerformClick()
                Formen.TrackEdit.txtOffset.Text = "zwei Stunden"
                Formen.TrackEdit.cmdVerschieben.PerformClick()
                Assert.Equal("2020-05-01 10:00:10", Main.DG.Item(0, 1).Value)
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
                Main.ReadNMEA(New List(Of String) From {
                    "$GPRMC,123519,A,4807.038,N,01131.000,E,022.4,084.4,230394,003.1,W*6A",
                    "$GPGGA,123519,4807.038,N,01131.000,E,1,08,0.9,545.4,M,46.9,M,,*47",
                    "$GPGSV,2,1,08,01,40,083,46,02,17,308,41,12,07,344,39,14,22,228,45*75",
                    "$GPGGA,123529,4807.538,N,01131.600,E,1,08,0.9,546.0,M,46.9,M,,*47"})
                Assert.Equal(2, Main.DG.Rows.Count - 1)
                Assert.Equal("2094-03-23 12:35:19", Main.DG.Item(0, 0).Value)
                Assert.Equal(48.1173, Trackalyzer_Functions.MakeZahl(Main.DG.Item(1, 0).Value), 4)
                Assert.Equal(11.5267, Trackalyzer_Functions.MakeZahl(Main.DG.Item(2, 1).Value), 4)
                Assert.Equal("546", Main.DG.Item(3, 1).Value)
                ' Without a serial device the logger's port can't be opened; that is reported.
                Main.DatenLadenToolStripMenuItem.PerformClick()
                Formen.LoadData.cmbport.Text = "/dev/ttyGIBTESNICHT"
                Formen.LoadData.cmdLaden.PerformClick()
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
                Assert.Equal(49.20205, Main.DG.Item(1, 0).Value, 5)
                Assert.Equal(7.98703, Main.DG.Item(2, 0).Value, 5)
            End Sub, "N49 12.123; E007 59.222")
    End Sub
End Class
