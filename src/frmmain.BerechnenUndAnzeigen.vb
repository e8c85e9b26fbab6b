' Turns the track table in grid DG into derived values, map overlays and charts on the main form.
' CalcGPX walks the rows in order and writes segment distance, time step, speed, acceleration and
' running distance back into columns 4 to 8. It then fills the summary grid dg2 and the shared
' totals Distance_TOTAL, Distance_DIRECT and Zeit_TOTAL. AddTrackToMap and AddPointToMap redraw
' the map overlays from the same grid, while CreateBack reads a separate file straight into its
' own overlay. ShowDiagram plots any column over time, and ShowHoehenDiagram plots against column
' 8, so it depends on CalcGPX having run first.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports Trackalyzer.Trackalyzer_Values
Imports Trackalyzer.Trackalyzer_Functions
Imports Trackalyzer.Trackalyzer_KoordinatenRechner

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the time from column 0 and the coordinates from columns 1 and 2, the same columns the
    ''' map methods use for latitude and longitude. Only rows whose column 0 holds more than one
    ''' character are processed, and box decides whether the summary also appears in a message box.
    ''' </summary>
    Sub CalcGPX(ByVal box As Boolean)
        ' With On Error Resume Next a failing statement is skipped and the variables keep the
        ' values of an earlier row, for example delta_secound when a time fails to convert.
        On Error Resume Next

        Dim i As Integer
        Dim dis As Double
        Dim scal As String
        Dim mGeschw As Double
        Dim delta_time As String
        Dim delta_secound As Double
        Dim Beschl As Double, dGeschw As Double, dZeit As Double
        Dim mcount As Double
        Dim txt As String

        Distance_TOTAL = 0
        txt = " m"
        dg2.Rows.Clear()

        ' The loop stops one row short of the row count, so the grid's last row is never read;
        ' every method in this class uses the same bound.
        For i = 0 To DG.Rows.Count - 2
            If Len(DG.Item(0, i).Value) > 1 Then
                If i < 1 Then
                    dis = 0
                End If

                ' Each segment runs from the previous row to this one, so row 0 keeps distance 0
                ' and, on the first pass, a time step of 0.
                If i > 0 Then
                    dis = CalcDistance(MakeZahl(DG.Item(1, i).Value), MakeZahl(DG.Item(2, i).Value), MakeZahl(DG.Item(1, i - 1).Value), MakeZahl(DG.Item(2, i - 1).Value))
                    ' CalcDistance's result is treated as metres here, so 1234 becomes 1.234 with
                    ' the km setting.
                    If ss.Entfernung = "km" Then dis = dis / 1000

                    Dim d1 As Date = CDate(DG.Item(0, (i - 1)).Value)
                    Dim d2 As Date = CDate(DG.Item(0, i).Value)
                    delta_secound = DateDiff(DateInterval.Second, d1, d2)
                End If

                ' A NaN or zero distance is replaced by 0.0001, so row 0 and stationary rows carry
                ' 0.0001 in column 4 and add it to the total from row 1 on.
                If Double.IsNaN(dis) Then
                    dis = 0.0001
                End If

                If dis = 0 Then
                    dis = 0.0001
                End If

                DG.Item(4, i).Value = dis
                ' Column 5 holds the whole seconds between this row's time and the previous one.
                DG.Item(5, i).Value = delta_secound

                ' The speed follows its own unit setting; the row's distance is in ss.Entfernung.
                If ss.geschwindigkeit = "m/sec" Then
                    ' For example, 50 m (0.05 km times 1000) over 10 s gives 5 m/sec.
                    DG.Item(6, i).Value = MakeZahl(DG.Item(4, i).Value) * IIf(ss.Entfernung = "km", 1000, 1) / MakeZahl(DG.Item(5, i).Value)
                End If

                If ss.geschwindigkeit = "km/h" Then
                    ' For example, 0.05 km (50 m divided by 1000) over 10 s is 0.05 / (10 / 3600),
                    ' which gives 18 km/h.
                    DG.Item(6, i).Value = MakeZahl(DG.Item(4, i).Value) / IIf(ss.Entfernung = "m", 1000, 1) / (MakeZahl(DG.Item(5, i).Value) / 3600)
                End If

                ' The acceleration uses this row's time step and speed, written just above.
                If i > 0 Then
                    ' The previous row's speed has already passed through the NaN and infinity
                    ' reset below, while this row's has not yet. Speeds of 18 and 27 km/h over 10
                    ' s give 0.9 per second.
                    dGeschw = MakeZahl(DG.Item(6, i).Value) - MakeZahl(DG.Item(6, (i - 1)).Value)

                    dZeit = MakeZahl(DG.Item(5, i).Value)

                    Beschl = dGeschw / dZeit
                End If

                ' Only rows faster than 0.03 in the speed unit count toward the mean, so pauses
                ' add to neither the sum nor the count.
                If MakeZahl(DG.Item(6, i).Value) > 0.03 Then
                    mGeschw = mGeschw + MakeZahl(DG.Item(6, i).Value)
                    mcount = mcount + 1
                End If

                If Double.IsNaN(Beschl) Then
                    Beschl = 0
                End If
                DG.Item(7, i).Value = Beschl

                ' A NaN or infinite speed, as a zero time step produces, is stored as 0 only after
                ' the acceleration and the mean have already used it.
                If Double.IsNaN(DG.Item(6, i).Value) Or Double.IsInfinity(DG.Item(6, i).Value) Then
                    DG.Item(6, i).Value = 0
                End If

                ' Row 0 gets no running distance; from row 1 on, column 8 is the sum of column 4
                ' over rows 1 up to this one.
                If i > 0 Then
                    Distance_TOTAL = Distance_TOTAL + dis
                    DG.Item(8, i).Value = Distance_TOTAL
                End If

            End If
        Next

        ' The sum is divided by the count. Speeds summing to 30 over 4 rows give 7.5.
        mGeschw = mGeschw / mcount
        ' The direct distance is the straight line from the first row to the last one read,
        ' whatever path lies between.
        Distance_DIRECT = CalcDistance(MakeZahl(DG.Item(1, 0).Value), MakeZahl(DG.Item(2, 0).Value), MakeZahl(DG.Item(1, DG.Rows.Count - 2).Value), MakeZahl(DG.Item(2, DG.Rows.Count - 2).Value))
        If ss.Entfernung = "km" Then Distance_DIRECT = Distance_DIRECT / 1000

        Dim d11 As Date = CDate(DG.Item(0, 0).Value)
        Dim d12 As Date = CDate(DG.Item(0, (DG.Rows.Count - 2)).Value)

        ' Total time is the last row's timestamp minus the first, so pauses count toward it.
        Dim zeit As TimeSpan = d12 - d11
        Zeit_TOTAL = zeit.ToString

        ' Headers and unit suffixes follow the distance setting; with any other value txt stays "
        ' m" and scal stays empty.
        If ss.Entfernung = "km" Then
            DG.Columns(4).HeaderText = "Strecke [km]"
            DG.Columns(6).HeaderText = "Geschwindigkeit [" & ss.geschwindigkeit & "]"
            DG.Columns(8).HeaderText = "Strecke [km]"
            txt = " km"
            scal = " " & ss.geschwindigkeit
        End If

        If ss.Entfernung = "m" Then
            DG.Columns(4).HeaderText = "Strecke [m]"
            DG.Columns(6).HeaderText = "Geschwindigkeit [" & ss.geschwindigkeit & "]"
            DG.Columns(8).HeaderText = "Strecke [m]"
            txt = " m"
            scal = " " & ss.geschwindigkeit
        End If

        If box = True Then
            MsgBox("Track wurde importiert: " & vbCrLf & "Strecke Total:  " & Format(Distance_TOTAL, "0.000") & txt & vbCrLf & "Strecke Direkt: " & Format(Distance_DIRECT, "0.000") & txt & vbCrLf & "Durchschn. Geschw. in Fahrt: " & Format(mGeschw, "0.000") & scal & vbCrLf & "Zeit total:     " & Zeit_TOTAL)
        End If

        dg2.Rows.Add("Strecke total:", Format(Distance_TOTAL, "0.000") & txt)
        dg2.Rows.Add("Strecke direkt:", Format(Distance_DIRECT, "0.000") & txt)
        dg2.Rows.Add("Zeit total:", Zeit_TOTAL)
        ' The point count is the grid's row count minus one and includes rows the loop above
        ' passed over for a short column 0.
        dg2.Rows.Add("Trackpunkte:", DG.Rows.Count - 1)
        dg2.Rows.Add("Geschw:", Format(mGeschw, "0.000") & scal)
    End Sub

    ''' <summary>
    ''' Reads the XML file named by Filename and draws the lat and lon attributes of every trkpt
    ''' element as one BlueViolet route in TOP_backs, replacing what that overlay held. It then
    ''' zooms the map to fit that route.
    ''' </summary>
    Sub CreateBack(ByVal Filename As String)

        Dim rt As GMapRoute
        Dim trkdata As New List(Of TRDATA)

        Dim r1 As PointLatLng
        Dim Pointlist As New List(Of PointLatLng)

        Dim reader As Xml.XmlTextReader = New Xml.XmlTextReader(Filename)
        ' With no resolver set, the reader does not fetch external resources the file refers to.
        reader.XmlResolver = Nothing

        TOP_backs.Routes.Clear()
        TOP_backs.Markers.Clear()

        With reader
            ' The file is closed also when reading fails.
            Try
                Do While Not .EOF
                    .Read()
                    'http://www.w3.org/TR/2004/REC-xml-20040204/#NT-Name: Name 	::= NameStartChar (NameChar)*
                    'http://www.w3.org/TR/REC-xml-names/#ns-qualnames: QName 	   ::= PrefixedName | UnprefixedName

                    If .NodeType = Xml.XmlNodeType.Element Then

                        ' Name is the qualified name, so a trkpt element written with a namespace
                        ' prefix does not match.
                        Select Case .Name
                            Case "trkpt"
                                r1.Lat = MakeZahl(.GetAttribute("lat"))
                                r1.Lng = MakeZahl(.GetAttribute("lon"))

                                Pointlist.Add(r1)

                        End Select

                    End If

                Loop
            Finally
                .Close()
            End Try
        End With

        rt = New GMapRoute(Pointlist, "back")
        rt.Stroke.Color = Drawing.Color.BlueViolet
        TOP_backs.Routes.Add(rt)
        GMap1.ZoomAndCenterRoute(rt)
        GMap1.Refresh()

    End Sub

    ''' <summary>
    ''' Splits the grid rows into point-of-interest markers and route points and redraws TOP_POI,
    ''' TOP_TRACKS and TOP_MARKER, while TOP_EDIT is only cleared. Any error jumps to L0 and shows
    ''' its text, leaving the overlays as far as they were built.
    ''' </summary>
    Sub AddTrackToMap()
        On Error GoTo L0

        Dim ppm As Markers.GMarkerGoogle
        Dim trkdata As New List(Of TRDATA)
        Dim tr As TRDATA

        Dim r1 As PointLatLng
        Dim Pointlist As New List(Of PointLatLng)
        Dim rt As GMapRoute

        Dim i As Integer
        Dim p As PointLatLng


        r1 = New PointLatLng

        TOP_MARKER.Markers.Clear()
        TOP_TRACKS.Routes.Clear()
        TOP_EDIT.Markers.Clear()
        TOP_POI.Markers.Clear()

        For i = 0 To DG.Rows.Count - 2
            ' A row is a point of interest when column 9 or 12 holds more than two characters;
            ' empty cells have length 0 and fall to the route branch below.
            If Len(DG.Item(9, i).Value) > 2 Or Len(DG.Item(12, i).Value) > 2 Then
                p.Lat = MakeZahl(DG.Item(1, i).Value)
                p.Lng = MakeZahl(DG.Item(2, i).Value)

                ' Rows whose column 9 text contains BILD get the camera icon. The icons load from
                ' the program's startup folder, and a missing file sends control to L0.
                If InStr(DG.Item(9, i).Value, "BILD") > 0 Then
                    ppm = New Markers.GMarkerGoogle(p, Bitmap.FromFile(IO.Path.Combine(Application.StartupPath, "cam.png")))
                Else
                    ppm = New Markers.GMarkerGoogle(p, Bitmap.FromFile(IO.Path.Combine(Application.StartupPath, "desc.png")))
                End If
                ppm.ToolTipText = DG.Item(9, i).Value
                ppm.ToolTip.Foreground = Brushes.RoyalBlue
                TOP_POI.Markers.Add(ppm)
            End If

            ' Every other row is a route point.
            If Len(DG.Item(9, i).Value) <= 2 And Len(DG.Item(12, i).Value) <= 2 Then

                r1.Lat = MakeZahl(DG.Item(1, i).Value)
                r1.Lng = MakeZahl(DG.Item(2, i).Value)
                Pointlist.Add(r1)

                ' Time, elevation and date come from columns 6, 3 and 5, and an empty column 3
                ' gives elevation 0.
                tr.Zeit = DG.Item(6, i).Value
                If DG.Item(3, i).Value <> "" Then
                    tr.ELE = Val(DG.Item(3, i).Value)
                Else : tr.ELE = 0
                End If
                tr.Datum = DG.Item(5, i).Value
                trkdata.Add(tr)
            End If

        Next

        rt = New GMapRoute(Pointlist, "TRK1")
        rt.Stroke.Color = Drawing.Color.Red
        TOP_TRACKS.Routes.Add(rt)
        GMap1.ZoomAndCenterRoute(rt)

        ' The position marker is created at RefPoint and then moved to the first grid row's
        ' coordinates.
        Dim trMarker2 As Markers.GMarkerGoogle = New Markers.GMarkerGoogle(RefPoint, Markers.GMarkerGoogleType.black_small)

        p.Lat = MakeZahl(DG.Item(1, 0).Value)
        p.Lng = MakeZahl(DG.Item(2, 0).Value)
        trMarker2.Position = p
        trMarker2.ToolTipText = "Position"
        TOP_MARKER.Markers.Add(trMarker2)

        GMap1.Refresh()
        Exit Sub

L0:     MsgBox("Can not Add Track " & vbCrLf & Err.Description)
    End Sub

    ''' <summary>
    ''' Draws a green pushpin in TOP_MARKER for every row, plus a second one in TOP_POI for rows
    ''' whose column 9 has more than two characters, then adds the position marker. Unlike
    ''' AddTrackToMap it adds no route, does not zoom and has no error handler, so errors reach the
    ''' caller.
    ''' </summary>
    Sub AddPointToMap()
        Dim trMarker As Markers.GMarkerGoogle
        Dim trkdata As New List(Of TRDATA)
        Dim tr As TRDATA
        Dim r1 As PointLatLng
        Dim Pointlist As New List(Of PointLatLng)
        Dim i As Integer
        Dim p As PointLatLng
        Dim ppm As Markers.GMarkerGoogle

        r1 = New PointLatLng

        TOP_MARKER.Markers.Clear()
        TOP_TRACKS.Routes.Clear()
        TOP_EDIT.Markers.Clear()
        TOP_POI.Markers.Clear()

        For i = 0 To DG.Rows.Count - 2

            If Len(DG.Item(9, i).Value) > 2 Then
                p.Lat = MakeZahl(DG.Item(1, i).Value)
                p.Lng = MakeZahl(DG.Item(2, i).Value)
                ppm = New Markers.GMarkerGoogle(p, Markers.GMarkerGoogleType.green_pushpin)
                ppm.ToolTipText = DG.Item(9, i).Value
                TOP_POI.Markers.Add(ppm)
            End If


            r1.Lat = MakeZahl(DG.Item(1, i).Value)
            r1.Lng = MakeZahl(DG.Item(2, i).Value)
            Pointlist.Add(r1)

            tr.Zeit = DG.Item(6, i).Value
            If DG.Item(3, i).Value <> "" Then
                tr.ELE = DG.Item(3, i).Value
            Else : tr.ELE = 0
            End If
            tr.Datum = DG.Item(5, i).Value

            trMarker = New Markers.GMarkerGoogle(r1, Markers.GMarkerGoogleType.green_pushpin)
            trMarker.ToolTipText = DG.Item(9, i).Value
            TOP_MARKER.Markers.Add(trMarker)

        Next


        Dim trMarker2 As Markers.GMarkerGoogle = New Markers.GMarkerGoogle(RefPoint, Markers.GMarkerGoogleType.black_small)
        p.Lat = MakeZahl(DG.Item(1, 0).Value)
        p.Lng = MakeZahl(DG.Item(2, 0).Value)
        trMarker2.Position = p
        trMarker2.ToolTipText = "Position"
        TOP_MARKER.Markers.Add(trMarker2)

        GMap1.Refresh()

    End Sub


    ''' <summary>
    ''' Plots column col against time on plot 0 of GR1 for each row with a time in column 0, while
    ''' plot 1 is only cleared. Afterwards DiagramMode is set to Z and the cursor text is reset to a
    ''' zero time.
    ''' </summary>
    Sub ShowDiagram(ByVal col As Integer) 'Hauptdiagramm
        Try
            InitCurser()

            GR1.XAxes(0).MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.DateTime, "d.M.yy HH:mm:ss tt")

            GR1.Plots(0).ClearData()
            GR1.Plots(1).ClearData()

            Dim Zeit_X As Double
            Dim Daten As Double
            Dim Y As Integer

            Dim Zeitpunkt As Date

            For Y = 0 To DG.Rows.Count - 2
                If Len(DG.Item(0, Y).Value) > 1 Then

                    Zeitpunkt = CDate(DG.Item(0, Y).Value)
                    ' The date becomes the double that the DateTime label format of the x axis
                    ' shows again as a date.
                    Zeit_X = NationalInstruments.DataConverter.Convert(Zeitpunkt, GetType(Double))
                    Daten = MakeZahl(DG.Item(col, Y).Value)

                    ' The history capacity is raised before each append so it stays above the
                    ' number of points and earlier points are kept.
                    GR1.Plots(0).HistoryCapacity = Y + 10
                    GR1.Plots(0).PlotXYAppend(Zeit_X, Daten)

                End If
            Next

            GR1.XAxes(0).Caption = "Zeit"
            GR1.YAxes(0).Caption = DG.Columns(col).HeaderText
            GR1.Refresh()

            DiagramMode = "Z"
            tspoint.Text = "00:00:00"
            InitCurser()

        Catch ex As Exception
            ' Any error is reported in a message box, and the method ends there.
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Plots column col against the running distance in column 8, which CalcGPX fills, so CalcGPX
    ''' must have run on the current rows. The y caption gets " [m]" appended whatever the column's
    ''' unit, and DiagramMode becomes W. Unlike ShowDiagram it has no error handler.
    ''' </summary>
    Sub ShowHoehenDiagram(ByVal col) 'Hauptdiagramm
        InitCurser()

        GR1.XAxes(0).MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "0.000")

        GR1.Plots(1).ClearData()
        GR1.Plots(0).ClearData()

        Dim Weg_X As Double, Daten As Double
        Dim i As Integer

        For i = 0 To DG.Rows.Count - 2
            If Len(DG.Item(0, i).Value) > 1 Then
                Weg_X = MakeZahl(DG.Item(8, i).Value)
                Daten = MakeZahl(DG.Item(col, i).Value)

                GR1.Plots(0).HistoryCapacity = i + 10
                GR1.Plots(0).PlotXYAppend(Weg_X, Daten)

            End If
        Next

        GR1.XAxes(0).Caption = DG.Columns(8).HeaderText
        GR1.YAxes(0).Caption = DG.Columns(col).HeaderText & " [m]"
        GR1.Refresh()

        DiagramMode = "W"
        tspoint.Text = "0"
        InitCurser()

    End Sub

End Class
