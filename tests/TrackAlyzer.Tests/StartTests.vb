Imports TrackAlyzer

Public Class StartTests

    <Fact>
    Public Sub GpxImportLiestBerechnetUndZeichnet()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("start.gpx", 5))
                Assert.Equal(5, Main.DG.Rows.Count - 1)
                Assert.Equal(0.4448, Trackalyzer_Values.Distance_TOTAL, 3)
                Assert.Equal(5, Trackalyzer_Values.TOP_TRACKS.Routes(0).Points.Count)
                ' A waypoint's name that follows its time without a line break is read too.
                GpxLaden(GpxDatei("wegpunkt.gpx", 1, "<wpt lat='49.002' lon='8.5'><ele>102</ele><time>2020-05-01T10:00:20Z</time><name>Hütte</name></wpt>"))
                Assert.Equal("Hütte", Main.DG.Item(9, 1).Value)
            End Sub)
    End Sub
End Class
