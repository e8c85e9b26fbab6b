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
            End Sub)
    End Sub
End Class
