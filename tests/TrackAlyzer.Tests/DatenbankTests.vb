Imports TrackAlyzer

Public Class DatenbankTests

    ''' <summary>
    ''' Fills the description and type of the add form and presses its add button.
    ''' </summary>
    Private Shared Sub Hinzufuegen(db As frmdatabase, beschreibung As String, typ As String)
        db.txtdesc.Text = beschreibung
        db.cmbTyp.SelectedItem = typ
        db.cmbADD.PerformClick()
    End Sub

    ''' <summary>The listed tracks (rows with a name, as SaveInDataBase counts them).</summary>
    Private Shared Function Tracks(db As frmdatabase) As Integer
        For i As Integer = 0 To db.dg.Rows.Count - 1
            ' Len of Nothing is 0, so the grid's empty new row is not counted, and neither is a
            ' name of only one character.
            If Len(db.dg.Item(2, i).Value) > 1 Then Tracks += 1
        Next
    End Function

    Private Shared Sub Waehlen(db As frmdatabase, zeile As Integer)
        db.dg.CurrentCell = db.dg.Item(2, zeile)
    End Sub

    <Fact>
    Public Sub ErsterTrackUeberDasMenue()
        Starten()
        Dim allgemein As String = Path.Combine(Daten, "Allgemein")
        Run(Sub()
                ' Deleting the XML file first makes this track the database's first entry.
                ' File.Delete does not throw when the file is absent.
                File.Delete(Path.Combine(allgemein, "TrackDataBase.xml"))
                GpxLaden(GpxDatei("erster.gpx", 4))
                Main.TrackDerDatenbankHinzufügenToolStripMenuItem.PerformClick()
                Dim db As frmdatabase = Formen.frmdatabase
                Assert.Equal("01_erster.gpx", db.txtDatei.Text)
                Hinzufuegen(db, "Die erste Runde", "Fahrrad")
                Assert.Equal(1, Tracks(db))
                ' Adding copies the track into the Allgemein folder under the name shown in
                ' txtDatei.
                Assert.True(File.Exists(Path.Combine(allgemein, "01_erster.gpx")))
                db.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub DatenbankHinzufuegenFilternSuchenLadenLoeschenExportieren()
        Starten()
        Dim allgemein As String = Path.Combine(Daten, "Allgemein")
        Run(Sub()
                File.Delete(Path.Combine(allgemein, "TrackDataBase.xml"))
                ' The first track through the database's toolbar, the second through the main menu.
                GpxLaden(GpxDatei("dbtour.gpx", 5))
                Dim db As frmdatabase = Formen.frmdatabase
                db.Show()
                ' This toolbar button fills the form from the loaded track: its file name without
                ' extension, and "49" from the first point.
                db.ToolStripButton1.PerformClick()
                Assert.Equal("dbtour", db.txtName.Text)
                Assert.Equal("49", db.txtlat.Text)
                Hinzufuegen(db, "Eine Testfahrt", "Modell")
                Assert.Equal(1, Tracks(db))
                GpxLaden(GpxDatei("zweite.gpx", 4))
                Main.TrackDerDatenbankHinzufügenToolStripMenuItem.PerformClick()
                Assert.Equal("01_zweite.gpx", db.txtDatei.Text)
                Hinzufuegen(db, "Zweite Runde", "Auto")
                ' The track added from the toolbar is copied as 0_dbtour.gpx, and the one added
                ' from the main menu as 01_zweite.gpx.
                Assert.True(File.Exists(Path.Combine(allgemein, "0_dbtour.gpx")))
                Assert.True(File.Exists(Path.Combine(allgemein, "01_zweite.gpx")))
                Assert.Contains("<Name>zweite</Name>", File.ReadAllText(Path.Combine(allgemein, "TrackDataBase.xml")))
                ' Filters, search, list as CSV, load, reference track.
                db.ToolStripButton4.PerformClick()
                Assert.Equal(1, Tracks(db))
                db.ToolStripButton11.PerformClick()
                Assert.Equal(0, Tracks(db))
                db.ToolStripButton9.PerformClick()
                Assert.Equal("Eine Testfahrt", db.dg.Item(4, 0).Value)
                Assert.Equal(1, Tracks(db))
                db.ToolStripButton7.PerformClick()
                Assert.Equal(2, Tracks(db))
                db.SaveListCSV(Path.Combine(Daten, "liste.csv"))
                ' Two tracks give three lines in the CSV list.
                Assert.Equal(3, File.ReadAllLines(Path.Combine(Daten, "liste.csv")).Length)
                Waehlen(db, 1)
                Assert.Equal("01_zweite.gpx", db.txtDatei.Text)
                ' CleanAll empties the grid, so the four rows counted next come only from loading
                ' zweite.
                Main.CleanAll()
                db.ToolStripButton2.PerformClick()
                Assert.Equal(4, Main.DG.Rows.Count - 1)
                db.ToolStripButton10.PerformClick()
                Assert.Equal(4, Trackalyzer_Values.TOP_backs.Routes(0).Points.Count)
                ' The reference label carries three leading spaces before "REF:".
                Assert.Equal("   REF:zweite", Main.txtref.Text)
                Main.LöschenToolStripMenuItem.PerformClick()
                Assert.Equal(0, Trackalyzer_Values.TOP_backs.Routes.Count)
                ' The reference track from the database's list.
                Main.LadenToolStripMenuItem.PerformClick()
                Dim ref As frmAddRef = Formen.frmAddRef
                ' frmAddRef lists both database entries, and its row 0 is dbtour with five points.
                Assert.Equal(2, ref.dg.Rows.Count - 1)
                ref.dg.CurrentCell = ref.dg.Item(1, 0)
                ref.cmdLaden.PerformClick()
                Assert.Equal(5, Trackalyzer_Values.TOP_backs.Routes(0).Points.Count)
                Assert.Equal("   REF:dbtour", Main.txtref.Text)
            End Sub, "", "", "Test")
        ' This Run uses the database form left open by the first Run, with dbtour still in row 0.
        Run(Sub()
                ' Track als html: each photo of the track with a map snapshot.
                Dim db As frmdatabase = Formen.frmdatabase
                ' The photo's name starts with the track's stem "0_dbtour", and its time of
                ' 10:00:20 matches a point of the track.
                Jpeg(Path.Combine(allgemein, "0_dbtour+Gipfel#49!002_8!5.jpg"), "2020:05:01 10:00:20")
                ' An empty file whose name also begins with "dbtour" shows which files the
                ' deletion below leaves alone.
                File.WriteAllText(Path.Combine(allgemein, "dbtourlang.gpx"), "")
                Dim export As String = Path.Combine(Daten, "export")
                Directory.CreateDirectory(export)
                Waehlen(db, 0)
                ' The export folder is taken from FOD.SelectedPath.
                Main.FOD.SelectedPath = export
                db.HtmlToolStripMenuItem.PerformClick()
                Dim html As String = File.ReadAllText(Path.Combine(export, "0_dbtour.html"))
                Assert.Contains("Gipfel", html)
                ' The exported photo and its map snapshot are both numbered from 1.
                Assert.True(File.Exists(Path.Combine(export, "BILD_1.jpg")))
                Assert.True(File.Exists(Path.Combine(export, "MAP_1.jpg")))
                ' Löschen removes the track's files and its entry, and no file of another name.
                Waehlen(db, 0)
                db.ToolStripButton3.PerformClick()
                Assert.Equal(1, Tracks(db))
                Assert.False(File.Exists(Path.Combine(allgemein, "0_dbtour.gpx")))
                Assert.False(File.Exists(Path.Combine(allgemein, "0_dbtour+Gipfel#49!002_8!5.jpg")))
                Assert.True(File.Exists(Path.Combine(allgemein, "dbtourlang.gpx")))
                ' No trace of dbtour remains in the database XML.
                Assert.DoesNotContain("dbtour", File.ReadAllText(Path.Combine(allgemein, "TrackDataBase.xml")))
                db.Close()
            End Sub, "", "Nein", "Ja")
    End Sub
End Class
