Imports TrackAlyzer

Public Class GpsTests

    <Fact>
    Public Sub EmpfangeneZeilenFuellenPositionUndLadenAlsTrack()
        Starten()
        Run(Sub()
                Dim gps As frmGPS = Formen.frmGPS
                gps.Show()
                ' Connecting without a serial device here fails with a message and adds no GPS marker; the lines
                ' below are those a connected receiver sends, with the marker that connecting adds.
                gps.cmbport.Text = "/dev/ttyGIBTESNICHT"
                gps.Button1.PerformClick()
                Assert.Equal(0, Trackalyzer_Values.TOP_GPS.Markers.Count)
                Trackalyzer_Values.TOP_GPS.Markers.Add(Trackalyzer_Values.GPSMarker)
                gps.txtlog.Text = "$GPGSA,A,3,04,05,,09,12,,,24,,,,,2.5,1.3,2.1*39"
                Assert.Equal("3", gps.txtfix.Text)
                For i As Integer = 0 To 20
                    gps.txtlog.Text = "$GPGGA,1235" & Format(i, "00") & ",4807.038,N,01131.0" & Format(i, "00") & ",E,1,08,0.9,545.4,M,46.9,M,,*47"
                Next
                Assert.Equal(48.1173, CDbl(gps.txtlat.Text), 4)
                Assert.Equal(11.517, CDbl(gps.txtlon.Text), 4)
                Assert.Equal("N°48  7.038", gps.txtlat2.Text)
                Assert.Equal("08", gps.txtsats.Text)
                Assert.Equal("545.4", gps.txtalt.Text)
                Assert.Equal("1", gps.txtfix2.Text)
                Assert.Equal(48.1173, Trackalyzer_Values.GPSMarker.Position.Lat, 4)
                Assert.Equal(21, Trackalyzer_Values.TOP_GPS.Routes(Trackalyzer_Values.TOP_GPS.Routes.Count - 1).Points.Count)
                ' A position line without fix has empty coordinates: it is counted and moves nothing.
                gps.txtlog.Text = "$GPGGA,123621,,,,,0,00,,,M,,M,,*47"
                Assert.Equal("0", gps.txtfix2.Text)
                Assert.Equal(48.1173, Trackalyzer_Values.GPSMarker.Position.Lat, 4)
                gps.txtlog.Text = "$PSRF150,1*3E"
                Assert.Equal("24", gps.txtcount.Text)
                Assert.True(gps.Button3.Enabled)
                gps.Button3.PerformClick()
                Assert.Equal(22, Main.DG.Rows.Count - 1)
                Assert.StartsWith("Durchschnitt: 48", CStr(Main.DG.Item(9, 21).Value))
                gps.Close()
            End Sub, "", "Ja")
    End Sub
End Class
