Imports TrackAlyzer

Public Class FotoTests

    <Fact>
    Public Sub ExifFelderWerdenGelesen()
        ' The EXIF block includes a position, but only the date and camera fields are checked
        ' here.
        Dim datei As String = Jpeg(Path.Combine(Path.GetTempPath(), "exif-test.jpg"), "2020:05:01 10:00:15", 49.5, 8.25)
        Dim info As New gma.Drawing.ImageInfo.Info(datei)
        Assert.Equal("2020:05:01 10:00:15", info.DateTime)
        Assert.Equal("Testkamera AG", info.EquipMake)
        Assert.Equal("Modell 1", info.EquipModel)
        File.Delete(datei)
        ' Without a time, Jpeg writes no EXIF segment, and all fields read as empty strings.
        Dim ohne As New gma.Drawing.ImageInfo.Info(Jpeg(Path.Combine(Path.GetTempPath(), "ohne-exif.jpg")))
        Assert.Equal("", ohne.DateTime)
        Assert.Equal("", ohne.EquipMake)
    End Sub

    <Fact>
    Public Sub FotoGehtAnDenErstenPunktAbSeinerZeit()
        Starten()
        Run(Sub()
                Dim ordner As String = Path.Combine(Daten, "fotos")
                Directory.CreateDirectory(ordner)
                Jpeg(Path.Combine(ordner, "IMG1.jpg"), "2020:05:01 10:00:15")
                Jpeg(Path.Combine(ordner, "IMG2.jpg"), "2020:05:01 10:00:05")
                GpxLaden(GpxDatei(Path.Combine("Allgemein", "tour.gpx"), 5))
                Dim bilder As frmBilder = Formen.frmBilder
                bilder.Show()
                Main.FOD.SelectedPath = ordner
                bilder.Button1.PerformClick()
                ' The photo may be in either row, since the test doesn't fix the order of the
                ' folder listing.
                Assert.Contains("2020-05-01 10:00:15", {bilder.DG.Item(2, 0).Value, bilder.DG.Item(2, 1).Value})
                bilder.Button2.PerformClick()
                ' Each photo is named after the first point at or after its time: 10:00:15 is row 2, 10:00:05 row 1.
                Assert.True(File.Exists(Path.Combine(Daten, "Allgemein", "tour+IMG1#49!002_8!5.jpg")))
                Assert.True(File.Exists(Path.Combine(Daten, "Allgemein", "tour+IMG2#49!001_8!5.jpg")))
                ' Saved and read back, the photo waypoint's marker opens the photo.
                Dim marker As GMap.NET.WindowsForms.GMapMarker = Trackalyzer_Values.TOP_POI.Markers.First(Function(m) m.ToolTipText = "BILD:tour+IMG1#49!002_8!5.jpg")
                Main.GMap1.Size = New Drawing.Size(400, 300)
                Main.GMap1.Position = marker.Position
                ' The map is centred on the marker, so a click at the centre of the 400×300 map
                ' hits it.
                MenueTests.Maus("OnMouseClick", 200, 150)
                Assert.True(File.Exists(Formen.frmBild.PictureBox1.ImageLocation))
                Assert.Equal("IMG1", Formen.frmBild.Text)
                Formen.frmBild.Close()
            End Sub, "", "Ja", "Ja", "")
    End Sub
End Class
