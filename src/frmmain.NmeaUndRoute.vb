' Loads GPS traces into the grid DG and saves the grid as a GPX route; the rest of the menu
' handlers toggle modes, open other forms and tie photos to track points. A trace comes either
' from a file of NMEA sentences, parsed by ReadNMEA, or from a ";"-separated .tal file, parsed by
' opental. After filling the grid, both loaders call CalcGPX(True), AddTrackToMap and ReadCords in
' that order, and the NMEA path then adds CalcGPX(False) and Calc3D. DG is the shared state:
' column 0 holds the time, 1 the latitude, 2 the longitude, and column 12 a photo file name. The
' NMEA import, opental and SaveRoute all use legacy file number 1, so none of them may run while
' another holds the file open.
Imports System
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms

Imports System.IO
Imports System.IO.Ports
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Xml
Imports System.Drawing
Imports System.Windows

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Numerics
Imports System.Runtime.InteropServices

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lese einen NMEA Trace
    ''' </summary>
    Private Sub NMEAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMEAToolStripMenuItem.Click
        Try
            GR1.Plots(0).ClearData()
            GR1.Plots(1).ClearData()
            DG.Rows.Clear()

            ' After a fresh import no track edit is running, so "end edit" is disabled and "start
            ' edit" is enabled.
            TSMPTrackBeenden.Enabled = False
            TSMPtrackStarten.Enabled = True
            OFD.Filter = "nmea|*.nmea"
            If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim fname As String
            fname = OFD.FileName

            ' Plots and grid are already cleared above, so cancelling still leaves an empty view.
            If Len(fname) < 3 Then Exit Sub
            ' All lines are read into memory and the file is closed before parsing. ReadNMEA
            ' therefore works on a list, and other callers can feed it the same way.
            FileOpen(1, fname, OpenMode.Input)
            Dim zeilen As New List(Of String)
            Do While Not EOF(1)
                zeilen.Add(LineInput(1))
            Loop
            FileClose(1)
            ReadNMEA(zeilen)
        Catch ex As Exception
            ' Visual Basic fills Err inside a Catch block, so Err.Description shows the message of
            ' the caught exception, including one raised by ReadNMEA.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' $GPRMC/$GPGGA lines to grid rows, computed and drawn as a track; used by the NMEA import
    ''' and by LoadData.
    ''' </summary>
    Public Sub ReadNMEA(ByVal zeilen As List(Of String))
        ' Split replaces this array on every line, so the declared size does not limit the field
        ' count. A $GPGGA or $GPRMC line with fewer than ten fields throws, and ReadNMEA has no
        ' handler, so the exception reaches the caller.
        Dim nmeainhalt(12) As String
        ' datum carries over from the latest $GPRMC to every following $GPGGA. A GGA line that
        ' comes before any RMC gets Nothing, which concatenates as empty text.
        Dim datum As String
        Dim uhrzeit As String
        Dim hoehe As String
        Dim RAWLat As String
        Dim RAWLon As String
        Dim GGALAT As String
        Dim GGALon As String
        For Each Inhtxt As String In zeilen
            nmeainhalt = Split(Inhtxt, ",")
            If Trim(nmeainhalt(0)) = "$GPRMC" Then
                ' RMC field 9 is ddmmyy. It is reordered to "20yy-mm-dd", so a value like "010203"
                ' becomes "2003-02-01".
                datum = "20" & Mid(nmeainhalt(9), 5, 2) & "-" & Mid(nmeainhalt(9), 3, 2) & "-" & Mid(nmeainhalt(9), 1, 2)
            End If
            If Trim(nmeainhalt(0)) = "$GPGGA" Then
                ' Val gives 0 for an empty altitude field, and the Double is stored back into the
                ' String variable.
                hoehe = Val(nmeainhalt(9))
                ' GGA latitude is ddmm.mmmm with the hemisphere in the next field, so
                ' "4912.1234","N" becomes "N 49° 12.1234". Longitude has three degree digits, so
                ' "00759.2220","E" becomes "E 007° 59.2220".
                RAWLat = nmeainhalt(3) & " " & Mid(nmeainhalt(2), 1, 2) & "° " & Mid(nmeainhalt(2), 3, 7)
                RAWLon = nmeainhalt(5) & " " & Mid(nmeainhalt(4), 1, 3) & "° " & Mid(nmeainhalt(4), 4, 8)
                GGALAT = MakeGRADNORD(RAWLat)
                GGALon = MakeGRADWEst(RAWLon)
                ' GGA time hhmmss.ss is shortened to "hh:mm:ss", and fractional seconds are
                ' dropped.
                uhrzeit = Mid(nmeainhalt(1), 1, 2) & ":" & Mid(nmeainhalt(1), 3, 2) & ":" & Mid(nmeainhalt(1), 5, 2)
                ' Only $GPGGA lines add rows, one per sentence: "date time", latitude, longitude
                ' and height in columns 0 to 3. $GPRMC lines only update the date.
                DG.Rows.Add(datum & " " & uhrzeit, GGALAT, GGALon, hoehe)
            End If

        Next
        ' This call order matches opental and the manual track creation; only this path also runs
        ' CalcGPX(False) and Calc3D afterwards.
        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        CalcGPX(False)
        Calc3D()
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        OFD.Filter = "Trackalyzer Datei|*.tal"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim fname As String
        fname = OFD.FileName
        ' A path of three characters or fewer counts as no selection.
        If Len(fname) > 3 Then
            opental(fname)
        End If
    End Sub
    ''' <summary>
    ''' oefne einen Trackalyzer Trace
    ''' </summary>
    Private Sub opental(ByVal fname As String)
        Dim vonzei As Integer
        Dim temptxt As String
        ' header holds the header fields first and is then reused for each data line's fields.
        Dim header(12) As String
        Dim lastline As Integer = 0
        ' Any error is reported and the file closed.
        On Error GoTo Fehler

        DG.Rows.Clear()
        Me.Text = "Trackalyzer - " & fname
        FileOpen(1, fname, OpenMode.Input)

        ' The first line is the header. It and every data line must have at least ten
        ' ";"-separated fields, or indexing up to 9 throws into Fehler.
        temptxt = LineInput(1)
        header = Split(temptxt, ";")
        vonzei = 0
        For vonzei = 0 To 9
            ' The header texts rename the first ten grid columns, so DG must have at least ten
            ' columns.
            DG.Columns(vonzei).HeaderText = header(vonzei)
        Next

        Do While Not EOF(1)
            temptxt = LineInput(1)
            header = Split(temptxt, ";")
            ' The grid was cleared above, so lastline always equals the index of the row just
            ' added.
            DG.Rows.Add()
            For vonzei = 0 To 9
                ' Decimal commas become points, so "49,2021" is stored as "49.2021".
                DG(vonzei, lastline).Value = Replace(header(vonzei), ",", ".")
            Next
            lastline = lastline + 1
        Loop
        ' Unlike ReadNMEA, the .tal path skips CalcGPX(False) and Calc3D.
        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        ' FileClose with no arguments closes every file opened with FileOpen.
        FileClose()
        Exit Sub
Fehler:
        MsgBox(Err.Description)
        FileClose()
    End Sub

    ''' <summary>
    ''' lade einen Trace
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Same behaviour as the "open" menu item: a .tal file is chosen and handed to opental.
        OFD.Filter = "Trackalyzer Datei|*.tal"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim fname As String
        fname = OFD.FileName
        If Len(fname) > 3 Then
            opental(fname)
        End If
    End Sub

    Private Sub Weg3DÜberZeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Weg3DÜberZeitToolStripMenuItem.Click
        ShowDiagram(11)
    End Sub

    Private Sub Weg3DÜberWeg2DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Weg3DÜberWeg2DToolStripMenuItem.Click
        Show3DWeg(1)
    End Sub

    Private Sub TrackbearbeitungBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackbearbeitungBeendenToolStripMenuItem.Click
        EndTrackEdit()
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ErweiterteTrackbearbeitungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErweiterteTrackbearbeitungToolStripMenuItem.Click
        TrackEdit.Show()
    End Sub

    Private Sub frmmain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub SplitContainer1_Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint


    End Sub

    Private Sub SplitContainer1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.Resize

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        frmdatabase.Show()
    End Sub

    Private Sub GoogleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoogleToolStripMenuItem.Click
        ' Switches GMap1's tile source to GMap.NET's Google provider.
        GMap1.MapProvider = GoogleMapProvider.Instance
    End Sub

    Private Sub DatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseToolStripMenuItem.Click
        frmdatabase.Show()
    End Sub

    Private Sub DatenpfadEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenpfadEinstellenToolStripMenuItem.Click
        ' Cancelled, the data path stays as it is.
        If FOD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The new path is saved to the user settings and reloaded, but the message below tells the
        ' user it only takes effect after a restart.
        DataPfad = FOD.SelectedPath
        My.Settings.Datapfad = DataPfad
        My.Settings.Save()
        My.Settings.Reload()
        ' Dir returns "" when nothing matches, so the "Allgemein" subfolder is created only if it
        ' is missing.
        If Dir(DataPfad & "\Allgemein", FileAttribute.Directory) = "" Then MkDir(DataPfad & "\Allgemein")


        MsgBox(DataPfad & " Wird benutzt nach dem Neustart benutzt" & vbCrLf & "Sie müssen das Program neu starten um die Änderungen wirksam zu machen")

    End Sub

    Private Sub TestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem.Click
        frmAddRef.Show()
    End Sub
    ''' <summary>
    ''' lösche die Referenzroute
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Try
            ' Clears every route in the TOP_backs overlay, not a single one, and ignores any
            ' error.
            TOP_backs.Routes.Clear()
            GMap1.Refresh()
            ' This handler also empties txtref; the second delete handler leaves it untouched.
            txtref.Text = ""
        Catch ex As Exception

        End Try


    End Sub

    Private Sub LadenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem1.Click

        frmAddRef.Show()

    End Sub
    ''' <summary>
    ''' lösche eine Referenzroute
    ''' </summary>
    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        Try
            TOP_backs.Routes.Clear()
            GMap1.Refresh()

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Speichern als Route
    ''' </summary>
    Private Sub RouteSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RouteSpeichernToolStripMenuItem.Click
        ' SaveRoute writes rows 0 to Count-2, so a count of exactly 200 rows writes 199 points.
        If DG.Rows.Count > 200 Then
            MsgBox("Die Liste der Wegpunkte ist zu gr0ß um eine Route zu erstellen." & vbCrLf & _
                   "Passen Sie ihre Route bitte an, so dass diese unter 200 Wegpunkte hat" & vbCrLf & _
                   "Wenn Sie einen Track in eine Route umwandeln möchten, nutzen Sie die BEARBEITEN Funktion für den Track und stellen sie eine größere Schrittweite ein, damit sich die Anzahl der Wegpunkte verringert.")
        Else
            SaveRoute()
        End If
    End Sub
    ''' <summary>
    ''' speichere Route als GPX
    ''' </summary>
    Sub SaveRoute()
        Dim fname As String
        Dim zeile As String
        Dim i As Integer
        Dim lin As String
        ' Any error goes to schei, which closes all FileOpen files. A cancelled dialog writes
        ' nothing.
        On Error GoTo schei
        Dim ROUTENNAME As String
        ' The name is asked for before the file dialog, so the name prompt appears even if the
        ' save is then cancelled.
        ROUTENNAME = InputBox("Geben Sie eine Bezeichnung für die Route ein")
        SFD.Filter = "GPX|*.gpx|Trackalyzer Datei|*.tal|CSV Datei|*.csv"
        ' Whichever filter is chosen, the content written is always GPX.
        If SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        fname = SFD.FileName
        ' Output mode overwrites any existing file with that name.
        FileOpen(1, fname, OpenMode.Output)
        ' Print adds no line break itself, so the following lines append vbCrLf explicitly.
        zeile = "<?xml version='1.0' encoding='UTF-8' standalone='no' ?> "
        Print(1, zeile)
        lin = "<gpx xmlns='http://www.topografix.com/GPX/1/1' xmlns:gpxx='http://www.garmin.com/xmlschemas/GpxExtensions/v3' xmlns:gpxtpx='http://www.garmin.com/xmlschemas/TrackPointExtension/v1' creator='WinOSM' version='1.1' xmlns:xsi='http://www.w3.org/2001/XMLSchema-instance' xsi:schemaLocation='http://www.topografix.com/GPX/1/1 http://www.topografix.com/GPX/1/1/gpx.xsd http://www.garmin.com/xmlschemas/GpxExtensions/v3 http://www.garmin.com/xmlschemas/GpxExtensionsv3.xsd http://www.garmin.com/xmlschemas/TrackPointExtension/v1 http://www.garmin.com/xmlschemas/TrackPointExtensionv1.xsd'>"
        Print(1, lin & vbCrLf)
        ' The metadata time is today's date at midnight in sortable "s" format, with "Z" appended
        ' and no time-zone conversion.
        lin = "<metadata><link href='http://www.trackautor.example'><text>A.Autor</text></link><time>" & Date.Today.ToString("s") & "Z</time></metadata>"
        Print(1, lin & vbCrLf)

        lin = "<rte>"
        Print(1, lin & vbCrLf)
        ' The route name goes through CleanUTF before it is written between the name tags.
        lin = "<name>" & CleanUTF(ROUTENNAME) & "</name>"
        Print(1, lin & vbCrLf)
        ' The last grid row is never written.
        For i = 0 To DG.Rows.Count - 2

            Dim rtime As String = Replace(DG(0, i).Value, " ", "T")

            ' Each route point carries only lat and lon, with decimal commas turned into points;
            ' no elevation or time is written.
            lin = "<rtept lat='" & Replace(DG(1, i).Value, ",", ".") & "' lon='" & Replace(DG(2, i).Value, ",", ".") & "'>"
            Print(1, lin)
            lin = "</rtept >"
            Print(1, lin & vbCrLf)

        Next
        lin = "</rte>"
        Print(1, lin)

        Print(1, "</gpx>")
        FileClose()
        Exit Sub
schei:
        MsgBox("Speichern fehlgeschlagen" & vbCrLf & Err.Description)
        FileClose()
    End Sub
    Private Sub GPSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GPSEinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPSEinstellungenToolStripMenuItem.Click
        frmGPS.Show()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' ReadLine waits for a full line from SP1 and shows it in the GPS form. Discarding the
            ' rest of the buffer makes each tick show a recent line rather than working through a
            ' backlog. Errors such as timeouts or a closed port are ignored.
            frmGPS.txtlog.Text = SP1.ReadLine
            SP1.DiscardInBuffer()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub DatenLadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenLadenToolStripMenuItem.Click
        LoadData.Show()

    End Sub

    Private Sub SetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem.Click
        ' Starts "GPS Viewer.exe" from the application folder as a separate process.
        Shell(Application.StartupPath & "\GPS Viewer.exe", AppWinStyle.NormalFocus)

    End Sub

    Private Sub BildHinzufügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BildHinzufügenToolStripMenuItem.Click
        Try
            Dim TRKName As String
            Dim bildname As String
            Dim bildpfad As String
            Dim bildname_neu As String
            Dim marker As Integer
            ' opental sets the caption to "Trackalyzer - " plus the path, and this step reduces it
            ' to the bare track file name. The check below then needs that file to exist directly
            ' in DataPfad.
            TRKName = Teil2(Text, "-")
            TRKName = Trim(TRKName)
            TRKName = System.IO.Path.GetFileName(TRKName)
            Dim NewName As String
            NewName = Teil1(TRKName, ".")
            If Dir(DataPfad & "\" & TRKName, FileAttribute.Normal) = "" Then MsgBox("Um ein Bild einem Wegpunkt zuzoordnen muss die GPX Datei zuerst der Datenbank hinzugefügt worden sein") : Exit Sub

            OFD.Filter = "Photo Datei|*.jpg"
            ' The dialog result is not checked; the length test on FileName is the only guard
            ' against a cancel.
            OFD.ShowDialog()
            bildpfad = OFD.FileName
            If Len(bildpfad) < 3 Then Exit Sub
            bildname = System.IO.Path.GetFileName(bildpfad)
            Dim bildtext As String
            bildtext = InputBox("Geben Sie eine Beschreibung für das Bild ein")
            bildtext = Sonderzeichen(bildtext)
            ' The selected marker's tooltip holds a 1-based point number. Subtracting one gives
            ' the grid row, clamped at 0, so a tooltip "5" selects row 4.
            marker = CInt(TOP_EDIT.Markers(CurrentMarkerId).ToolTipText)
            marker = marker - 1
            If marker < 0 Then marker = 0
            ' The new file name is the track name, "+", the description, "#", then latitude "_"
            ' longitude. Dots and commas in the coordinates become "!", so "49.2021" turns into
            ' "49!2021" and ".jpg" stays the only dot.
            bildname_neu = NewName & "+" & bildtext & "#" & Replace(Replace(DG(1, marker).Value, ".", "!"), ",", "!") & "_" & Replace(Replace(DG(2, marker).Value, ".", "!"), ",", "!") & ".jpg"
            ' Column 12 of that row stores the new photo name, and the copy goes into DataPfad
            ' under the same name.
            DG(12, marker).Value = bildname_neu
            FileCopy(bildpfad, DataPfad & "\" & bildname_neu)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub PhotoTaggingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoTaggingToolStripMenuItem.Click
        Dim TRKName As String
        TRKName = Teil2(Text, "-")
        TRKName = Trim(TRKName)
        TRKName = System.IO.Path.GetFileName(TRKName)
        ' Uses the same caption-based check as adding a single photo before opening the photo
        ' form.
        If Dir(DataPfad & "\" & TRKName, FileAttribute.Normal) = "" Then MsgBox("Um ein Bild einem Wegpunkt zuzoordnen muss die GPX Datei zuerst der Datenbank hinzugefügt worden sein UND aus dieser geladen werden") : Exit Sub
        frmBilder.Show()
    End Sub

    Private Sub JaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JaToolStripMenuItem.Click
        ' MoveMap and the Yes/No checkmarks are set together, so exactly one of the two items is
        ' checked.
        MoveMap = True
        JaToolStripMenuItem.Checked = True
        NeinToolStripMenuItem.Checked = False
    End Sub

    Private Sub NeinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeinToolStripMenuItem.Click
        MoveMap = False
        JaToolStripMenuItem.Checked = False
        NeinToolStripMenuItem.Checked = True
    End Sub

    Private Sub BilderAutomatischDemTrackHinzufügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BilderAutomatischDemTrackHinzufügenToolStripMenuItem.Click
        Dim TRKName As String
        TRKName = Teil2(Text, "-")
        TRKName = Trim(TRKName)
        TRKName = System.IO.Path.GetFileName(TRKName)
        If Dir(DataPfad & "\" & TRKName, FileAttribute.Normal) = "" Then MsgBox("Um ein Bild einem Wegpunkt zuzoordnen muss die GPX Datei zuerst der Datenbank hinzugefügt worden sein UND aus dieser geladen werden") : Exit Sub
        frmBilder.Show()

    End Sub

    Private Sub AlbumÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlbumÖffnenToolStripMenuItem.Click
        Try
            frmAlbum.Show()
            ' Opening the album closes any open album view; errors are ignored.
            frmAlbumView.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim TRKName As String
        TRKName = Teil2(Text, "-")
        TRKName = Trim(TRKName)
        TRKName = System.IO.Path.GetFileName(TRKName)
        If Dir(DataPfad & "\" & TRKName, FileAttribute.Normal) = "" Then MsgBox("Um ein Bild einem Wegpunkt zuzoordnen muss die GPX Datei zuerst der Datenbank hinzugefügt worden sein UND aus dieser geladen werden") : Exit Sub
        frmBilder.Show()

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        frmAlbum.Show()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        frmedit.Show()
        ' Entering edit mode swaps the start and end items and shows a red status text.
        TSMPTrackBeenden.Enabled = True
        TSMPtrackStarten.Enabled = False
        tsstatus.Text = "       Track Bearbeitung"
        tsstatus.ForeColor = Color.Red
        tsstatus.Visible = True
    End Sub

    Private Sub NeuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles NeuToolStripMenuItem1.Click
        ' After CleanAll the three manual-creation items are enabled. Creating the track disables
        ' them again, on success and on error alike.
        CleanAll()
        TSMPclick.Enabled = True
        TSMPcor.Enabled = True
        TSMPcreate.Enabled = True
    End Sub

    Private Sub PunktDurchKartenklickAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PunktDurchKartenklickAnlegenToolStripMenuItem.Click
        GMap1.Cursor = Cursors.Cross
        TODO = "set"
    End Sub

    Private Sub TSMPcor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPcor.Click
        Dim Koord As String
        Dim p2 As New GMap.NET.PointLatLng
        ' The coordinate is asked for as in the toolbar's search and added as a map click adds it.
        Koord = makeDP(InputBox("Koordinaten eingeben:" & vbNewLine & vbNewLine & "      N49 12.123 ; E007 59.222 ", "Streckenpunkt", "N49 12.123; E007 59.222 "))
        ' Cancel gives an empty answer, which adds no point.
        If Trim(Koord) = "" Then Exit Sub
        ' The input is split at ";", so "N49 12.123; E007 59.222" gives "N49 12.123" for latitude
        ' and "E007 59.222" for longitude.
        p2.Lat = MakeZahl(MakeGRADNORD(Trim(Teil1(Koord, ";"))))
        p2.Lng = MakeZahl(MakeGRADWEst(Trim(Teil2(Koord, ";"))))
        TOP_TRACKS.Markers.Add(New GMap.NET.WindowsForms.Markers.GMarkerGoogle(p2, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green_pushpin))
        ' The row gets the time "00:00:00", the two coordinates, and no date or height.
        DG.Rows.Add("00:00:00", p2.Lat, p2.Lng)
    End Sub

    Private Sub ErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErstellenToolStripMenuItem.Click
        On Error GoTo schei
        ' Same build sequence as after a file import: CalcGPX(True), then AddTrackToMap, then
        ' ReadCords.
        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        TSMPclick.Enabled = False
        TSMPcor.Enabled = False
        TSMPcreate.Enabled = False
        Exit Sub
schei:
        MsgBox(Err.Description)
        TSMPclick.Enabled = False
        TSMPcor.Enabled = False
        TSMPcreate.Enabled = False


    End Sub

    Private Sub AlsRouteSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsRouteSpeichernToolStripMenuItem.Click
        If DG.Rows.Count > 200 Then
            MsgBox("Die Liste der Wegpunkte ist zu gr0ß um eine Route zu erstellen." & vbCrLf & _
                   "Passen Sie ihre Route bitte an, so dass diese unter 200 Wegpunkte hat" & vbCrLf & _
                   "Wenn Sie einen Track in eine Route umwandeln möchten, nutzen Sie die BEARBEITEN Funktion für den Track und stellen sie eine größere Schrittweite ein, damit sich die Anzahl der Wegpunkte verringert.")
        Else
            SaveRoute()
        End If

    End Sub

    Private Sub LöscheSichtbareMarkerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöscheSichtbareMarkerToolStripMenuItem.Click
        ' Both "delete visible markers" menu items call DelVisibleMarkers.
        DelVisibleMarkers()

    End Sub

    Private Sub LöscheSichtbareMarkerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöscheSichtbareMarkerToolStripMenuItem1.Click
        DelVisibleMarkers()
    End Sub


End Class
