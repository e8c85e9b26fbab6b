Imports System.Drawing
Imports TrackAlyzer

Public Class BearbeitenTests

    ''' <summary>
    ''' Converts column 1 of a row with MakeZahl and formats it with "0.000" under the current
    ''' culture. The expected strings below therefore use that culture's decimal separator, e.g.
    ''' 49.003 becomes "49,003" where the separator is a comma.
    ''' </summary>
    Private Function Breite(zeile As Integer) As String
        Return Format(CDbl(Trackalyzer_Functions.MakeZahl(Main.DG.Item(1, zeile).Value)), "0.000")
    End Function

    <Fact>
    Public Sub TrackBearbeitungMitMarkerMenue()
        Starten()
        Run(Sub()
                Dim foto As String = Jpeg(Path.Combine(Daten, "marker.jpg"))
                GpxLaden(GpxDatei(Path.Combine("Allgemein", "edit.gpx"), 10))
                Main.TSMPtrackStarten.PerformClick()
                ' With a spacing of 100 and rows 0.001° of latitude (about 111.2 m) apart, every
                ' row reaches the spacing, which gives the 1 + 9 + 1 = 11 markers counted next.
                Formen.frmedit.cmbm.Text = "100"
                Formen.frmedit.Button1.PerformClick()
                ' Markers at the start, on every row from the second (111 m apart) and at the end.
                Assert.Equal(11, Trackalyzer_Values.TOP_EDIT.Markers.Count)
                ' Marker 0 sits on the first point, whose latitude is 49.0.
                Assert.Equal(49.0, Trackalyzer_Values.TOP_EDIT.Markers(0).Position.Lat, 6)
                Trackalyzer_Values.CurrentMarkerId = 0
                Main.TrackpunktLöschenToolStripMenuItem.PerformClick()
                ' Deleting marker 0's point leaves row 0 in the grid while editing runs and only
                ' empties its column 10.
                Assert.Equal("", Main.DG.Item(10, 0).Value)
                Trackalyzer_Values.CurrentMarkerId = 6
                Main.TrackpunktLöschenToolStripMenuItem.PerformClick()
                ' Marker 6 stays in the overlay after its point is deleted, but it is hidden.
                Assert.False(Trackalyzer_Values.TOP_EDIT.Markers(6).IsVisible)
                Trackalyzer_Values.CurrentMarkerId = 4
                Main.BeschreibungAngebenToolStripMenuItem.PerformClick()
                Main.OFD.FileName = foto
                Main.BildHinzufügenToolStripMenuItem.PerformClick()
                Assert.Equal("edit+Gipfel_Kreuz#49!004_8!5.jpg", Main.DG.Item(12, 4).Value)
                Assert.True(File.Exists(Path.Combine(Daten, "Allgemein", "edit+Gipfel_Kreuz#49!004_8!5.jpg")))
                Trackalyzer_Values.CurrentMarkerId = 10
                Main.BeschreibungAngebenToolStripMenuItem.PerformClick()
                Trackalyzer_Values.CurrentMarkerId = 8
                ' A fixed 400×300 map has its centre at pixel (200, 150), so the click below drops
                ' marker 8 on the map's position, which is then read back as ziel.
                Main.GMap1.Size = New Size(400, 300)
                Main.VerschiebenToolStripMenuItem.PerformClick()
                MenueTests.Maus("OnMouseMove", 200, 150)
                MenueTests.Maus("OnMouseClick", 200, 150)
                Dim ziel As Double = Main.GMap1.Position.Lat
                Assert.Equal(ziel, CDbl(Val(Main.DG.Item(1, 8).Value)), 6)
                Trackalyzer_Values.CurrentMarkerId = 2
                Main.LöscheTrackVorDiesemPunktToolStripMenuItem.PerformClick()
                ' A cell still in edit mode is taken over when editing ends.
                Main.DG.CurrentCell = Main.DG.Item(3, 9)
                Main.DG.BeginEdit(True)
                Main.DG.EditingControl.Text = "250"
                ' Ending the edit applies the deletions and the move, and also takes over the
                ' "250" still in the editing control.
                Main.TSMPTrackBeenden.PerformClick()
                ' Kept: rows 3, 4, 5, 7, 8 and 9.
                Assert.Equal(6, Main.DG.Rows.Count - 1)
                ' The first kept row is the old row 3 (49.003). The moved old row 8 is now row 4
                ' and holds ziel, and the old row 9 is now row 5 with the end marker's description
                ' and the edited 250.
                Assert.Equal("49,003", Breite(0))
                Assert.Equal("Gipfel", Main.DG.Item(9, 1).Value)
                Assert.Equal(Format(ziel, "0.000"), Breite(4))
                Assert.Equal("Ende", Main.DG.Item(9, 5).Value)
                Assert.Equal("250", Main.DG.Item(3, 5).Value)
            End Sub, "Gipfel", "", "Gipfel Kreuz", "Ende", "Ja")
    End Sub

    <Fact>
    Public Sub LoescheTrackAbDiesemPunkt()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("ab.gpx", 10))
                Main.TSMPtrackStarten.PerformClick()
                Formen.frmedit.cmbm.Text = "200"
                Formen.frmedit.Button1.PerformClick()
                ' At a spacing of 200 only every second row (0.002°, about 222 m) gets a marker.
                ' The assertions expect the rows at 49.000, 49.002 and 49.004, so marker 2 is the
                ' point at 49.004 and no point after it remains.
                Trackalyzer_Values.CurrentMarkerId = 2
                Main.LöscheTrackNachDiesemPunktToolStripMenuItem.PerformClick()
                Main.TSMPTrackBeenden.PerformClick()
                Assert.Equal(New List(Of String) From {"49,000", "49,002", "49,004"}, New List(Of String) From {Breite(0), Breite(1), Breite(2)})
                Assert.Equal(3, Main.DG.Rows.Count - 1)
            End Sub, "Ja")
    End Sub

    <Fact>
    Public Sub RouteDurchKlicksAlsRteSpeichern()
        Starten()
        Run(Sub()
                Main.NeueRouteToolStripMenuItem.PerformClick()
                Main.GMap1.Size = New Size(400, 300)
                ' The map is centred on 49.0/8.5, so the first click at (200, 150) adds exactly
                ' that point. The later clicks, with smaller y, lie further north.
                Main.GMap1.Position = New GMap.NET.PointLatLng(49.0, 8.5)
                Main.GMap1.Zoom = 15
                For Each y As Integer In {150, 100, 50}
                    ' TSMPclick is pressed again before each map click, so each round adds one
                    ' point.
                    Main.TSMPclick.PerformClick()
                    MenueTests.Maus("OnMouseMove", 200, y)
                    MenueTests.Maus("OnMouseClick", 200, y)
                Next
                Assert.Equal(3, Main.DG.Rows.Count - 1)
                Assert.Equal(3, Trackalyzer_Values.TOP_TRACKS.Markers.Count)
                Main.TSMPcreate.PerformClick()
                Assert.False(Main.TSMPclick.Enabled)
                Assert.Equal(3, Trackalyzer_Values.TOP_TRACKS.Routes(0).Points.Count)
                Main.SFD.FileName = Path.Combine(Daten, "route.gpx")
                Main.RouteSpeichernToolStripMenuItem.PerformClick()
                Dim route As String = File.ReadAllText(Main.SFD.FileName)
                Assert.Contains("<name>Runde</name>", route)
                ' The route's time is today at midnight, written with a trailing "Z".
                Assert.Contains("<time>" & Date.Today.ToString("yyyy-MM-dd") & "T00:00:00Z</time>", route)
                ' Splitting on the start of each rtept element yields one piece more than there
                ' are points.
                Assert.Equal(3, route.Split({"<rtept lat='"}, StringSplitOptions.None).Length - 1)
                ' The centre point is written with dots and without trailing zeros, whatever the
                ' culture.
                Assert.Contains("<rtept lat='49' lon='8.5'>", route)
            End Sub, "", "Runde", "")
    End Sub
End Class
