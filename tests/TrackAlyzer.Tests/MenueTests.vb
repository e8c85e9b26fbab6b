Imports System.Drawing
Imports System.Reflection
Imports TrackAlyzer

Public Class MenueTests

    ''' <summary>Mouse events reach the map as they do from the window system.</summary>
    Friend Shared Sub Maus(methode As String, x As Integer, y As Integer)
        ' Calls the protected Control method (OnMouseMove or OnMouseClick) on the map by
        ' reflection, with a single left-button event at (x, y) and no wheel delta.
        GetType(Control).GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.GMap1, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub HauptordnerAuswaehlenUndNeuerOrdner()
        Starten()
        Run(Sub()
                Dim eintraege As New List(Of String)
                ' Starten created "Allgemein" and "Urlaub" in the data folder, so both should be
                ' listed as folder entries.
                For Each item As ToolStripItem In Main.HauptordnerToolStripMenuItem.DropDownItems
                    eintraege.Add(item.Text)
                Next
                Assert.Contains("Urlaub", eintraege)
                ' "Allgemein" must appear exactly once, even though it exists as a folder and also
                ' has its own menu item.
                Assert.Equal(1, eintraege.FindAll(Function(t) t = "Allgemein").Count)
                Main.HauptordnerToolStripMenuItem.DropDownItems(eintraege.IndexOf("Urlaub")).PerformClick()
                Assert.Equal("Ordner: Urlaub", Main.SSLabel.Text)
                Assert.Equal(Daten & "\Urlaub", Trackalyzer_Values.DataPfad)
                Assert.Equal("Urlaub", TrackAlyzer.My.MySettings.Default.ORDNER)
                Main.AllgemeinToolStripMenuItem.PerformClick()
                Assert.Equal(Daten & "\Allgemein\TrackDataBase.xml", Trackalyzer_Values.Databasefile)
                ' The new folder's name comes from the queued input answer "Neu1", which the Ui
                ' timer types into the input box.
                Main.NeuToolStripMenuItem2.PerformClick()
                Assert.True(Directory.Exists(Path.Combine(Daten, "Neu1")))
                ' A folder that is there already is reported.
                Main.NeuToolStripMenuItem2.PerformClick()
                ' Datenpfad Einstellen saves the folder for the next start and makes its "Allgemein".
                Main.FOD.SelectedPath = Path.Combine(Daten, "Neu1")
                ' An empty queued answer makes the folder dialog return OK, so the preset
                ' SelectedPath is taken.
                Main.DatenpfadEinstellenToolStripMenuItem.PerformClick()
                Assert.True(Directory.Exists(Path.Combine(Daten, "Neu1", "Allgemein")))
                Assert.Equal(Path.Combine(Daten, "Neu1"), TrackAlyzer.My.MySettings.Default.Datapfad)
                ' Cancelled, the folder stays.
                Main.FOD.SelectedPath = Daten
                Main.DatenpfadEinstellenToolStripMenuItem.PerformClick()
                Assert.Equal(Path.Combine(Daten, "Neu1"), TrackAlyzer.My.MySettings.Default.Datapfad)
                ' Starten runs only once per process, so the data path is set back to the test
                ' folder and saved for the tests that follow.
                TrackAlyzer.My.MySettings.Default.Datapfad = Daten
                TrackAlyzer.My.MySettings.Default.Save()
                Main.AllgemeinToolStripMenuItem.PerformClick()
            End Sub, "", "", "Neu1", "Neu1", "", "", "", "Abbrechen")
    End Sub

    <Fact>
    Public Sub LizenzAnzeigenMitUngueltigerDatei()
        Starten()
        Run(Sub()
                Dim lizenz As String = Path.Combine(Application.StartupPath, "trackalizergpx.dll")
                ' The written content is not a valid licence, so ReadLizenz leaves LTEXT unset;
                ' appending "" lets the assertion pass whether LTEXT is Nothing or empty.
                File.WriteAllText(lizenz, " 104 317" & vbCrLf & " 723 9")
                Try
                    Main.ReadLizenz()
                    Assert.Equal("", Trackalyzer_Values.LTEXT & "")
                    Main.LizenzAnzeigenToolStripMenuItem.PerformClick()
                    ' Meldungen holds the texts of message boxes the Ui timer has answered, so the
                    ' last entry is the licence box just shown.
                    Assert.StartsWith("Lizensiert für : ", Meldungen(Meldungen.Count - 1))
                Finally
                    File.Delete(lizenz)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DetailZeigtDenPunkt()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("detail.gpx", 4))
                ' Row 2 is the third generated point: latitude 49.002, elevation 102 and time
                ' 10:00:20.
                Main.DG.CurrentCell = Main.DG.Item(0, 2)
                Main.DetailToolStripMenuItem.PerformClick()
                Dim d As frmdetail = Formen.frmdetail
                Assert.Equal("2", d.txtpoint.Text)
                Assert.Equal("2020-05-01 10:00:20", d.txtzeit.Text)
                Assert.Equal("49.002 8.5", d.txtcor1.Text)
                ' 0.002° of latitude is 0.12 minutes, and longitude 8.5° is 8° 30 minutes.
                Assert.Equal("N°49  0.12 E°8  30", d.txtcor2.Text)
                Assert.Equal("102", d.TextBox1.Text)
                d.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub KoordinatensucheUndMessungPerKlick()
        Starten()
        Run(Sub()
                ' The input box is answered "N49 12.123; E007 59.222": 12.123/60 = 0.20205 gives
                ' 49.20205, and 59.222/60 = 0.98703 gives 7.98703.
                Main.ToolStripButton6.PerformClick()
                Assert.Equal(49.20205, Main.GMap1.Position.Lat, 5)
                Assert.Equal(7.98703, Main.GMap1.Position.Lng, 5)
                Assert.Equal(17, Main.GMap1.Zoom)
                Main.GMap1.Size = New Size(400, 300)
                ' (200, 150) is the centre of the 400×300 map, so the pointer sits on the searched
                ' coordinate.
                Maus("OnMouseMove", 200, 150)
                Assert.Equal("N°49  12.123", Main.txtn.Text)
                Maus("OnMouseClick", 200, 150)
                Maus("OnMouseMove", 200, 50)
                ' The second click lies 100 px above the first, and the displayed distance must
                ' match CalcDistance between the two clicked points.
                Maus("OnMouseClick", 200, 50)
                Dim oben As GMap.NET.PointLatLng = Main.GMap1.FromLocalToLatLng(200, 50)
                Dim erwartet As Double = Trackalyzer_KoordinatenRechner.CalcDistance(49.20205, 7.98703, oben.Lat, oben.Lng)
                Assert.Equal(Format(erwartet, "0.00") & " m", Main.txtdist.Text)
                Assert.InRange(erwartet, 70, 90)
            End Sub, "N49 12.123; E007 59.222")
    End Sub

    <Fact>
    Public Sub KartenansichtUndDiagrammSpeichern()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("bild.gpx", 4))
                Main.SFD.FileName = Path.Combine(Daten, "karte.jpg")
                Main.KartenansichtSpeichernToolStripMenuItem.PerformClick()
                Main.SFD.FileName = Path.Combine(Daten, "diagramm.jpg")
                Main.SpeichernToolStripMenuItem2.PerformClick()
                ' The images are disposed before the file is deleted below, so neither file stays
                ' open.
                Using karte As Image = Image.FromFile(Path.Combine(Daten, "karte.jpg")), diagramm As Image = Image.FromFile(Path.Combine(Daten, "diagramm.jpg"))
                    Assert.Equal(Main.GMap1.Width, karte.Width)
                    Assert.Equal(Main.GR1.Width, diagramm.Width)
                End Using
                ' Cancelled, the dialog's name from before is not written.
                File.Delete(Main.SFD.FileName)
                Main.KartenansichtSpeichernToolStripMenuItem.PerformClick()
                Assert.False(File.Exists(Main.SFD.FileName))
            End Sub, "", "Ja", "", "Abbrechen")
    End Sub

    <Fact>
    Public Sub GpxNeuBerechnenMitHoehe()
        Starten()
        Run(Sub()
                GpxLaden(GpxDatei("neu.gpx", 3))
                Main.GPXToolStripMenuItem.PerformClick()
                ' Calc3D: 111.2 m on the ground and 1 m up per point, in km.
                Assert.Equal(0.22239, Trackalyzer_Functions.MakeZahl(Main.DG.Item(11, 1).Value) + 0.11120, 4)
                Assert.Equal("Trackpunkte:", Main.dg2.Item(0, 3).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub SetupSkyTraqStartetGpsViewer()
        Starten()
        Run(Sub() Main.SetupToolStripMenuItem.PerformClick())
        Dim gestartet As Process = Nothing
        ' Polls up to 50 times, 100 ms apart (about 5 s), reading each process's /proc command
        ' line; processes that end or can't be read throw and are skipped.
        For versuch As Integer = 1 To 50
            For Each p As Process In Process.GetProcesses()
                Try
                    If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("GPS Viewer.exe") Then gestartet = p
                Catch ex As Exception
                End Try
            Next
            If gestartet IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(gestartet)
        ' The started viewer is killed so it does not outlive the test run.
        gestartet.Kill()
    End Sub

    <Fact>
    Public Sub KartentypWaehlen()
        Starten()
        Run(Sub()
                Main.SateliteToolStripMenuItem.PerformClick()
                ' The providers are singletons, so Assert.Same checks that the menu item set
                ' exactly that instance.
                Assert.Same(GMap.NET.MapProviders.BingHybridMapProvider.Instance, Main.GMap1.MapProvider)
                Main.GoogleToolStripMenuItem.PerformClick()
                Assert.Same(GMap.NET.MapProviders.GoogleMapProvider.Instance, Main.GMap1.MapProvider)
                Main.OSMToolStripMenuItem.PerformClick()
                Assert.Same(GMap.NET.MapProviders.OpenCycleMapProvider.Instance, Main.GMap1.MapProvider)
            End Sub)
    End Sub
End Class
