Imports System.Reflection
Imports TrackAlyzer

Public Class DiagrammTests

    Private Sub MausBewegen()
        ' Calls the non-public handler through reflection, with a left-button event at (10, 10).
        ' If the handler is renamed, GetMethod returns Nothing and Invoke throws.
        GetType(frmmain).GetMethod("GR1_MouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main.GR1, New MouseEventArgs(MouseButtons.Left, 0, 10, 10, 0)})
    End Sub

    <Fact>
    Public Sub DiagrammeHabenEinenPunktJeZeile()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("diagramm.gpx", 5))
                For Each spalte As Integer In {3, 6, 7, 8, 11}
                    Main.ShowDiagram(spalte)
                    ' An X far beyond any data moves the cursor to the last point. Index 4 of 5
                    ' rows shows that each diagram has exactly one point per row.
                    Main.XyCursor1.XPosition = 1.0E+15
                    Assert.Equal(4, Main.XyCursor1.GetCurrentIndex())
                Next
                Main.ShowHoehenDiagram(3)
                Main.XyCursor1.XPosition = 1.0E+15
                Assert.Equal(4, Main.XyCursor1.GetCurrentIndex())
                Main.Show3DWeg(1)
                Main.XyCursor1.XPosition = 1.0E+15
                Assert.Equal(4, Main.XyCursor1.GetCurrentIndex())
            End Sub)
    End Sub

    <Fact>
    Public Sub CursorAufZeitWaehltZeileUndBewegtKarte()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("cursor.gpx", 5))
                Main.JaToolStripMenuItem.PerformClick()
                Main.ShowDiagram(8)
                ' DataConverter turns the time into the double used on the time axis. 10:00:20 is
                ' the third point of rows 10 s apart, so the index is 2.
                Main.XyCursor1.XPosition = NationalInstruments.DataConverter.Convert(CDate("2020-05-01 10:00:20"), GetType(Double))
                MausBewegen()
                Assert.Equal(2, Main.XyCursor1.GetCurrentIndex())
                Assert.True(Main.DG.Rows(2).Selected)
                Assert.Equal("10:00:20", Main.tspoint.Text)
                Assert.Equal(49.002, Trackalyzer_Values.TOP_MARKER.Markers(0).Position.Lat, 6)
                Assert.Equal(49.002, Main.GMap1.Position.Lat, 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub CursorAufWegBewegtMarker()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("weg.gpx", 5))
                Main.ShowHoehenDiagram(3)
                ' The cursor is placed at row 3's value in column 8, so it lands on index 3 at
                ' latitude 49.003.
                Main.XyCursor1.XPosition = Trackalyzer_Functions.MakeZahl(Main.DG.Item(8, 3).Value)
                MausBewegen()
                Assert.Equal(3, Main.XyCursor1.GetCurrentIndex())
                Assert.Equal(49.003, Trackalyzer_Values.TOP_MARKER.Markers(0).Position.Lat, 6)
            End Sub)
    End Sub
End Class
