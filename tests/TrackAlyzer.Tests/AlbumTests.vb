Imports TrackAlyzer

Public Class AlbumTests

    ''' <summary>
    ''' Collects the non-empty names in column 1 of the album grid; Len of an empty or Nothing cell
    ''' is 0, so such rows are skipped, and an index into this list matches a grid row only while no
    ''' skipped row comes before it.
    ''' </summary>
    Private Shared Function Namen(album As frmalbum) As List(Of String)
        Dim l As New List(Of String)
        For i As Integer = 0 To album.DG.Rows.Count - 1
            If Len(album.DG.Item(1, i).Value) > 0 Then l.Add(album.DG.Item(1, i).Value)
        Next
        Return l
    End Function

    <Fact>
    Public Sub AlbumHinzufuegenGruppeUmbenennenLoeschen()
        Starten()
        Dim allgemein As String = Path.Combine(Daten, "Allgemein")
        Run(Sub()
                File.Delete(Path.Combine(Application.StartupPath, "Gruppen.txt"))
                Main.AlbumÖffnenToolStripMenuItem.PerformClick()
                Dim album As frmalbum = Formen.frmalbum
                ' Gruppen.txt was deleted just before, so the group list opens with exactly these
                ' two entries.
                Assert.Equal({"Allgemein", "Privat"}, album.cmbGRUPPE.Items.Cast(Of String).ToArray())
                Main.OFD.FileName = Jpeg(Path.Combine(Daten, "see.jpg"), "2020:05:01 12:00:00", 49.5, 8.25)
                album.ToolStripButton1.PerformClick()
                ' Coordinates show "!" in place of the decimal point, the same form the file names
                ' use, so 49.5 becomes "49!5".
                Assert.Equal("49!5", album.txtlat.Text)
                Assert.Equal("8!25", album.txtLNG.Text)
                album.Button4.PerformClick()
                ' The added group's name must match one of the strings passed to Run after the
                ' test body.
                Assert.Contains("Urlaub", album.cmbGRUPPE.Items.Cast(Of String))
                album.cmbGRUPPE.Text = "Allgemein"
                album.txtdesc.Text = "Brücke am See"
                album.Button5.PerformClick()
                ' The expected name joins the group and the description, with ü written as ue and
                ' spaces as underscores, then the coordinates after '#', e.g. "Brücke am See" at
                ' 49.5, 8.25 gives "00_Allgemein+Bruecke_am_See#49!5_8!25.jpg".
                Dim name As String = "00_Allgemein+Bruecke_am_See#49!5_8!25.jpg"
                Assert.True(File.Exists(Path.Combine(allgemein, name)))
                Assert.Equal({name}, Namen(album).ToArray())
                ' With Autoanpassung der Karte, a click on the photo's name moves the map and puts the marker on the photo.
                Main.JaToolStripMenuItem.PerformClick()
                album.cmbfilter.SelectedItem = "*"
                album.DG.CurrentCell = album.DG.Item(1, Namen(album).IndexOf(name))
                Main.NeinToolStripMenuItem.PerformClick()
                ' Longitude is checked right after the row click and latitude only after Button2,
                ' each to 6 decimal places.
                Assert.Equal(8.25, Trackalyzer_Values.TOP_POI.Markers(0).Position.Lng, 6)
                album.Button2.PerformClick()
                Assert.Equal(49.5, Trackalyzer_Values.TOP_POI.Markers(0).Position.Lat, 6)
                album.ToolStripButton5.PerformClick()
                album.txtEDITkomentar.Text = "Neu"
                album.Button8.PerformClick()
                ' Renaming replaces only the description part; group and coordinates stay, and the
                ' old file must be gone.
                Dim neu As String = "00_Allgemein+Neu#49!5_8!25.jpg"
                Assert.False(File.Exists(Path.Combine(allgemein, name)))
                Assert.Contains(neu, Namen(album))
                album.DG.CurrentCell = album.DG.Item(0, Namen(album).IndexOf(neu))
                album.Button1.PerformClick()
                Assert.Equal("Bild:" & neu, Trackalyzer_Values.TOP_POI.Markers(0).ToolTipText)
                album.ToolStripButton2.PerformClick()
                Assert.False(File.Exists(Path.Combine(allgemein, neu)))
                album.Close()
            End Sub, "", "Urlaub", "Ja")
    End Sub

    <Fact>
    Public Sub GpsPositionInBeidenBytefolgen()
        Starten()
        Run(Sub()
                Main.AlbumÖffnenToolStripMenuItem.PerformClick()
                Dim album As frmalbum = Formen.frmalbum
                Dim positionen As New List(Of String)
                For Each mm As Boolean In {False, True}
                    ' The same position is written once with mm False and once with mm True; the
                    ' Boolean's text in the file name keeps the two files apart.
                    Main.OFD.FileName = Jpeg(Path.Combine(Daten, "hafen" & mm & ".jpg"), "2020:05:01 12:00:00", 33.8568, 151.2153, mm)
                    album.ToolStripButton1.PerformClick()
                    positionen.Add(album.txtlat.Text & " " & album.txtLNG.Text)
                Next
                Assert.StartsWith("33!8568", positionen(0))
                ' Both files must give identical text boxes, so the position reads the same
                ' whichever way it was written.
                Assert.Equal(positionen(0), positionen(1))
                album.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BildbetrachterNachGruppeUndDatum()
        Starten()
        Dim allgemein As String = Path.Combine(Daten, "Allgemein")
        Run(Sub()
                GpxDatei(Path.Combine("Allgemein", "albtour.gpx"), 3)
                Jpeg(Path.Combine(allgemein, "albtour+Bank#49!100_8!5.jpg"), "2020:05:01 10:00:10")
                ' Groups whose photos the folder lists mixed up.
                Dim gruppen As New List(Of String)
                ' Nine photos, three per group, interleaved so that no group's files sit next to
                ' each other in the folder listing.
                For i As Integer = 1 To 3
                    For Each g As String In {"rad", "00_Privat", "00_Urlaub"}
                        gruppen.Add(Jpeg(Path.Combine(allgemein, g & "+B" & i & "#49!001_8!5.jpg")))
                    Next
                Next
                Main.CleanAll()
                Main.BildbetrachterToolStripMenuItem.PerformClick()
                Dim v As frmAlbumView = Formen.frmAlbumView
                Assert.Contains("Urlaub", v.cmbFOLDER.Items.Cast(Of String))
                Dim texte As List(Of String) = v.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList()
                ' The extra photos are deleted only after the tree's node texts were read, so the
                ' later steps see just the albtour photo.
                gruppen.ForEach(Sub(f) File.Delete(f))
                ' Each group appears once as a top-level node even though its photos were
                ' scattered through the folder.
                Assert.Equal(texte.Distinct().Count(), texte.Count)
                Dim gruppe As TreeNode = v.TreeView1.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "albtour")
                ' The node text is the part of the file name between '+' and '#'.
                Assert.Equal("Bank", gruppe.Nodes(0).Text)
                v.TreeView1.SelectedNode = gruppe.Nodes(0)
                Assert.Equal("albtour", v.txtGruppe.Text)
                v.LAdeZugehörigenTrackToolStripMenuItem.PerformClick()
                ' The 3 points written into albtour.gpx must appear as 3 rows; the count leaves
                ' out the one extra row the grid holds.
                Assert.Equal(3, Main.DG.Rows.Count - 1)
                v.DetailsToolStripMenuItem.PerformClick()
                ' The latest message must carry the EXIF date handed to Jpeg and the camera make
                ' read back from the file.
                Assert.Contains("Aufnahmedatum: 2020:05:01 10:00:10", Meldungen(Meldungen.Count - 1))
                Assert.Contains("Hersteller: Testkamera AG", Meldungen(Meldungen.Count - 1))
                v.NachDatumToolStripMenuItem.PerformClick()
                ' Sorted by date, the day nodes use yyyy-MM-dd, so the EXIF date 2020:05:01
                ' 10:00:10 falls under "2020-05-01".
                Dim tag As TreeNode = v.TreeView1.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "2020-05-01")
                Assert.Contains("Bank", tag.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                v.Close()
            End Sub)
    End Sub
End Class
