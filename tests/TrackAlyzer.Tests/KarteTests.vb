Imports System.Drawing
Imports TrackAlyzer

Public Class KarteTests

    ''' <summary>Eleven points 0.001° apart, edited with a marker on each; the 200 px high view at zoom 16, 40 px down its panel, shows 49.004 to 49.006.</summary>
    Private Sub BearbeitungMitAusschnitt()
        ' Builds eleven track points from latitude 49.000 to 49.010, each 0.001° apart, so exactly
        ' three of them (49.004, 49.005 and 49.006) fall inside the view set up below.
        GpxLaden(GpxDatei("karte.gpx", 11))
        Main.TSMPtrackStarten.PerformClick()
        Formen.frmedit.cmbm.Text = "1"
        Formen.frmedit.Button1.PerformClick()
        ' The view's latitude band comes from its 200 px height at zoom 16 around the centre
        ' 49.005; the 40 px offset only moves the map within its panel.
        Main.GMap1.Location = New Point(3, 40)
        Main.GMap1.Size = New Size(400, 200)
        Main.GMap1.Position = New GMap.NET.PointLatLng(49.005, 8.5)
        Main.GMap1.Zoom = 16
    End Sub

    ''' <summary>
    ''' Reads column 1 of every data row, skipping the grid's last row, and formats it to three
    ''' decimals in the current culture, which is why the expected strings use a comma.
    ''' </summary>
    Private Function Breiten() As List(Of String)
        Dim l As New List(Of String)
        For i As Integer = 0 To Main.DG.Rows.Count - 2
            l.Add(Format(CDbl(Trackalyzer_Functions.MakeZahl(Main.DG.Item(1, i).Value)), "0.000"))
        Next
        Return l
    End Function

    <Fact>
    Public Sub SichtbareMarkerLoeschenEntferntNurDiePunkteImAusschnitt()
        Starten()
        Run(Sub()
                BearbeitungMitAusschnitt()
                Main.DelVisibleMarkers()
                ' Eleven points less the three visible ones leaves 8.
                Assert.Equal(8, Breiten().Count)
                Assert.DoesNotContain("49,005", Breiten())
                Assert.DoesNotContain("49,004", Breiten())
                Assert.DoesNotContain("49,006", Breiten())
            End Sub, "Ja")
    End Sub

    <Fact>
    Public Sub NichtSichtbareMarkerLoeschenBehaeltNurDiePunkteImAusschnitt()
        Starten()
        Run(Sub()
                BearbeitungMitAusschnitt()
                Main.DelNotVisibleMarkers()
                ' Only the three visible points remain, still in track order.
                Assert.Equal(New List(Of String) From {"49,004", "49,005", "49,006"}, Breiten())
            End Sub, "Ja")
    End Sub
End Class
