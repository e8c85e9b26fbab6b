Imports TrackAlyzer

Public Class FotoTests

    <Fact>
    Public Sub ExifFelderWerdenGelesen()
        Dim datei As String = Jpeg(Path.Combine(Path.GetTempPath(), "exif-test.jpg"), "2020:05:01 10:00:15", 49.5, 8.25)
        Dim info As New gma.Drawing.ImageInfo.Info(datei)
        Assert.Equal("2020:05:01 10:00:15", info.DateTime)
        Assert.Equal("Testkamera AG", info.EquipMake)
        Assert.Equal("Modell 1", info.EquipModel)
        File.Delete(datei)
        Dim ohne As New gma.Drawing.ImageInfo.Info(Jpeg(Path.Combine(Path.GetTempPath(), "ohne-exif.jpg")))
        Assert.Equal("", ohne.DateTime)
        Assert.Equal("", ohne.EquipMake)
    End Sub
End Class
