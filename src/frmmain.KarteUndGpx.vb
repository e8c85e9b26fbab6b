Imports System.IO
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports System.Math
Imports System.Xml
Imports GMap.NET.WindowsForms 

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

    ''' <summary>
    ''' Asks for a coordinate pair, shows it as an arrow marker on TOP_DEFAULT and centres the map
    ''' on it at zoom 17.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        Dim m As Integer

        Dim lat, lon As String
        ' NR is created at RefPoint but moved to TP before it is added, so it appears at the
        ' entered position.
        Dim NR As New GMarkerGoogle(Trackalyzer_Values.RefPoint, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.arrow)
        Me.GMap1.Cursor = Cursors.Hand
        Dim TP As New GMap.NET.PointLatLng
        Dim Koord As String


        ' The prompt and default show the expected input: latitude and longitude in degrees and
        ' decimal minutes, separated by ';'.
        Koord = InputBox("Koordinaten eingeben:" & vbNewLine & vbNewLine & "      N49 12.123 ; E007 59.222 ", "Search for Koordinates", "N49 12.123; E007 59.222 ")
        Koord = makeDP(Koord)
        ' The input is taken apart at ';' by Teil1 and Teil2. The first part becomes lat and the
        ' second becomes lon2, each trimmed.
        lat = Trim(Teil1(Koord, ";"))
        Dim lon2 As String = Trim(Teil2(Koord, ";"))


        lat = MakeGRADNORD(lat)
        lon = MakeGRADWEst(lon2)

        ' MakeZahl reads the dot as the decimal point in every culture.
        TP.Lat = MakeZahl(lat)
        TP.Lng = MakeZahl(lon)
        NR.Position = TP

        MainMarker.Tag = m

        ' Adding MainMarker and then clearing leaves TOP_DEFAULT empty, so after the next Add the
        ' new arrow is the only marker in that overlay.
        TOP_DEFAULT.Markers.Add(MainMarker)
        TOP_DEFAULT.Markers.Clear()

        TOP_DEFAULT.Markers.Add(NR)

        GMap1.Refresh()
        GMap1.Position = TP
        GMap1.Zoom = 17


    End Sub

    Private Sub GMap1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMap1.Click

    End Sub

    Private Sub GMap1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMap1.Load

    End Sub

    Private Sub GMap1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GMap1.MouseClick

        ' Static locals keep their values between clicks: p1 is the last click and P0 the one
        ' before it. On the first click P0 is still the default 0,0, so the distance shown is
        ' measured from that point.
        Static P0 As GMap.NET.PointLatLng
        Static p1 As GMap.NET.PointLatLng
        Dim p2 As New GMap.NET.PointLatLng
        Try

            P0 = p1
            ' The position comes from the texts that GMap1_MouseMove last wrote, not from e.
            p1.Lat = MakeZahl(SLlat.Text)
            p1.Lng = MakeZahl(SLlon.Text)
            txtdist.Text = Format(CalcDistance(P0.Lat, P0.Lng, p1.Lat, p1.Lng), "0.00") & " m"


            If TODO = "set" Then

                p2.Lat = MakeZahl(SLlat.Text)
                p2.Lng = MakeZahl(SLlon.Text)
                Dim mX3 As New GMarkerGoogle(p2, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green_pushpin)


                TOP_TRACKS.Markers.Add(mX3)


                ' The row uses the grid layout that ReadGPX writes: time text in column 0,
                ' latitude in column 1 and longitude in column 2.
                DG.Rows.Add("00:00:00", p2.Lat, p2.Lng)

                Me.GMap1.Cursor = Cursors.Default
                TODO = ""
            End If


            ' A click ends move mode, which leaves the marker where the last mouse move put it.
            If TODO = "move" Then
                TODO = ""
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Tracks the cursor's map position in the status texts and, in move mode, drags the chosen
    ''' marker along with its grid row.
    ''' </summary>
    Private Sub GMap1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GMap1.MouseMove
        Try
            Dim PL As GMap.NET.PointLatLng = GMap1.FromLocalToLatLng(e.X, e.Y)
            SLlat.Text = PL.Lat
            SLlon.Text = PL.Lng
            ' Converting a Double to text can give a comma as the decimal sign under the current
            ' culture, so commas become dots before the minute conversion.
            txtn.Text = MakeMinNORD(Replace(SLlat.Text, ",", "."))
            txtw.Text = MakeMinWEST(Replace(SLlon.Text, ",", "."))

            If TODO = "move" Then

                ' The marker's tooltip holds its row number counted from 1, so tooltip "5" selects
                ' grid row 4; a result below 0 is clamped to row 0.
                Dim ID As Integer = MakeZahl(TOP_EDIT.Markers(Trackalyzer_Values.CurrentMarkerId).ToolTipText) - 1
                If ID < 0 Then ID = 0
                TOP_EDIT.Markers(CurrentMarkerId).Position = GMap1.FromLocalToLatLng(e.X, e.Y)
                ' Columns 1 and 2 of that row are rewritten on every move so the grid follows the
                ' marker.
                DG.Item(1, ID).Value = Replace(Str(TOP_EDIT.Markers(CurrentMarkerId).Position.Lat), ",", ".")
                DG.Item(2, ID).Value = Replace(Str(TOP_EDIT.Markers(CurrentMarkerId).Position.Lng), ",", ".")

            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the marker edit menu in edit mode and shows the image that belongs to a "Bild" marker.
    ''' </summary>
    Private Sub GMap1_OnMarkerClick(ByVal item As GMapMarker, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GMap1.OnMarkerClick


        Try
            ' ReadGPX disables TSMPTrackBeenden, so after a GPX load marker clicks don't open the
            ' edit menu.
            If TSMPTrackBeenden.Enabled = True Then
                ' The index is taken within the clicked marker's own overlay, and GMap1_MouseMove
                ' uses it as an index into TOP_EDIT.Markers.
                CurrentMarkerId = item.Overlay.Markers.IndexOf(item)
                Me.CMSMarkerEDIT.Show(MousePosition)
            End If

            ' The tooltip prefix before ':' is compared case-insensitively after trimming, so
            ' "Bild" and " bild" both match.
            If (LCase(Trim(Teil1(item.ToolTipText, ":"))) = "bild") Then
                frmBild.Show()
                frmBild.Text = Teil2(Teil1(Teil2(item.ToolTipText, ":"), "#"), "+")
                ' The image file is DataPfad joined with the tooltip text after ':'.
                frmBild.PictureBox1.ImageLocation = DataPfad & "\" & Teil2(item.ToolTipText, ":")
                frmBild.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            End If


        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub GMap1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GMap1.Paint
        ' Running on every repaint keeps the label in step with zoom changes.
        TSLZoom.Text = " " & GMap1.Zoom & " "
    End Sub

    Private Sub ImportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportierenToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Loads the GPX file Fname into DG, writing one row per track point and one or two rows per
    ''' waypoint.
    ''' </summary>
    Public Sub ReadGPX(Fname As String) ' liest die GPX-Datei von ZUMO oder Dakota

        ' Any failure jumps to Err_, which closes the reader and reports the error; rows that were
        ' already added stay in the grid.
        On Error GoTo Err_

        DG.Rows.Clear()

        If Lizenz = False Then
            MsgBox("Bitte lizensieren Sie die Software um diese Hinweise abzustellen und die Software uneingeschränkt nutzen zu können!", MsgBoxStyle.Critical)
        End If

        ' Clearing both plots keeps the previous file's data from being shown with the new file.
        GR1.Plots(0).ClearData()
        GR1.Plots(1).ClearData()

        Me.DG.Rows.Clear()

        Me.TSMPTrackBeenden.Enabled = False
        Me.TSMPtrackStarten.Enabled = True

        LoadedGPXFile = Fname

        CurrentFilename = LoadedGPXFile

        CurrentFileType = "gpx"

        Me.Text = "Trackalyzer - " & LoadedGPXFile


        Dim Timeparameter As String
        Dim Inhalt1, Inhalt2 As String

        ' With XmlResolver set to Nothing, no external DTD or entity is fetched while reading.
        Dim reader As XmlReader = New XmlTextReader(LoadedGPXFile) With {.XmlResolver = Nothing}
        Dim lat, lon, elev, name, Time, Inhalt3, Date1 As String

        Dim zaehler As Long = 0


        DG.Refresh()

        ' Parse the file and display each of the nodes.
        With reader
            ' Values accumulate in the locals until the closing trkpt or wpt tag writes one grid
            ' row. ReadString stops at the element's end tag, so the loop's Read reaches the next
            ' element even without whitespace between them.
            Do While Not (.EOF)
                .Read()
                If .NodeType = XmlNodeType.Element Then
                    Inhalt1 = .Name


                    If (.Name = "trkpt") Then

                        Inhalt2 = .Value
                        Typ = "trk"
                        zaehler = zaehler + 1


                        ' Latitude and longitude are kept as attribute strings and written to the
                        ' grid as they are.
                        lat = .GetAttribute("lat")
                        lon = .GetAttribute("lon")

                    End If

                    If (.Name = "wpt") Then

                        Inhalt2 = .Value
                        Typ = "wpt"
                        zaehler = zaehler + 1


                        lat = .GetAttribute("lat")
                        lon = .GetAttribute("lon")

                    End If


                    If (.Name = "ele") Then
                        elev = .ReadString
                    End If


                    ' desc and name both write name, so whichever of them comes later inside the
                    ' point wins.
                    If (.Name = "desc") Then
                        name = .ReadString
                    End If

                    If (.Name = "name") Then
                        Inhalt3 = Trim(.ReadString)
                        name = Inhalt3
                    End If

                    If (.Name = "time") Then

                        ' A time such as "dateT12:34:56Z" splits at 'T'. Mid then drops the last
                        ' character, so Time becomes "12:34:56".
                        Inhalt2 = .ReadString
                        Timeparameter = Inhalt2

                        Date1 = Teil1(Timeparameter, "T")
                        Time = Teil2(Timeparameter, "T")
                        Time = Mid(Time, 1, Len(Time) - 1)

                    End If
                End If

                If (.NodeType = XmlNodeType.EndElement And .Name = "trkpt") Then

                    ' A point whose latitude reads as 0 adds no row, and its collected values are
                    ' not reset, so they carry over to the next point.
                    If MakeZahl(lat) = 0 Then

                    Else

                        Time = Replace(Time, "Z", "")

                        DG.Rows.Add(Date1 & " " & Time, lat, lon, elev)

                        ' Reset vars
                        Inhalt2 = ""
                        Inhalt1 = ""
                        Inhalt3 = ""
                        ' elev is reset to "0", so a later point without an ele element shows 0
                        ' instead of the previous elevation.
                        elev = "0"
                        name = ""
                        Date1 = ""
                        Time = ""
                    End If
                End If

                If (.NodeType = XmlNodeType.EndElement And .Name = "wpt") Then

                    If MakeZahl(lat) = 0 Then

                    Else

                        Time = Replace(Time, "Z", "")
                        ' Columns 4 to 8 are filled with 0 and the waypoint name goes into column
                        ' 9.
                        DG.Rows.Add(Date1 & " " & Time, lat, lon, elev, 0, 0, 0, 0, 0, name)
                        ' This comparison is case-sensitive, unlike the one in
                        ' GMap1_OnMarkerClick. A "Bild" waypoint gets a second row with its name
                        ' in column 12.
                        If Teil1(name, ":") = "Bild" Then
                            DG.Rows.Add(Date1 & " " & Time, lat, lon, elev, 0, 0, 0, 0, 0, 0, 0, 0, name)
                        End If

                        ' Reset vars
                        Inhalt2 = ""
                        Inhalt1 = ""
                        Inhalt3 = ""
                        elev = "0"
                        name = ""
                        Date1 = ""
                        Time = ""
                    End If
                End If


            Loop
        End With
        reader.Close()
        reader = Nothing


        ' The file name without its folder, cut at '.' by Teil1, goes into ToolStripTextBox1.
        Dim Fn As String = System.IO.Path.GetFileName(Fname)
        ToolStripTextBox1.Text = Teil1(Fn, ".")
        Exit Sub

Err_:
        ' FileClose closes any files opened with VB file numbers, and the reader is closed if it
        ' was created.
        FileClose()
        If reader IsNot Nothing Then reader.Close()
        MsgBox("Error during import GPX!" & vbNewLine & Err.Description & vbNewLine & "Source: " & Err.Source)

    End Sub

    ''' <summary>
    ''' Asks for a GPX file through OFD and reads it by gathering values from text nodes; only track
    ''' points produce grid rows.
    ''' </summary>
    Private Sub ReadGPX2() ' liest die GPX-Datei von ZUMO oder Dakota

        On Error GoTo Err_

        DG.Rows.Clear()

        If Lizenz = False Then
            MsgBox("Bitte lizensieren Sie die Software um diese Hinweise abzustellen und die Software uneingeschränkt nutzen zu können!", MsgBoxStyle.Critical)
        End If

        GR1.Plots(0).ClearData()
        GR1.Plots(1).ClearData()

        Me.DG.Rows.Clear()

        Me.TSMPTrackBeenden.Enabled = False
        Me.TSMPtrackStarten.Enabled = True

        OFD.Filter = "GPX|*.gpx"
        OFD.ShowDialog()

        ' The loaded file is whatever name OFD holds after the dialog closes.
        LoadedGPXFile = OFD.FileName

        CurrentFilename = LoadedGPXFile

        CurrentFileType = "gpx"

        Me.Text = "Trackalyzer - " & LoadedGPXFile


        Dim Timeparameter As String
        Dim Inhalt1, Inhalt2 As String


        Dim reader As XmlReader = New XmlTextReader(LoadedGPXFile) With {.XmlResolver = Nothing}
        Dim lat, lon, elev, name, Time, Typ, Inhalt3, Date1 As String

        Dim zaehler As Long = 0


        DG.Refresh()

        ' Parse the file and display each of the nodes.
        With reader
            Do While Not (.EOF)
                .Read()
                If .NodeType = XmlNodeType.EndElement Then

                End If

                If .NodeType = XmlNodeType.Element Then
                    Inhalt1 = .Name


                    If (.Name = "trkpt") Then
                        Typ = "trk"
                        zaehler = zaehler + 1


                        lat = .GetAttribute("lat")
                        lon = .GetAttribute("lon")

                    End If

                    If (.Name = "wpt") Then
                        Typ = "wpt"
                        zaehler = zaehler + 1


                        lat = .GetAttribute("lat")
                        lon = .GetAttribute("lon")

                    End If


                    If (.Name = "ele") Then
                    End If

                End If


                ' Text values are assigned by Inhalt1, the name of the last opened element.
                ' Whitespace between elements arrives as a separate node type, so Inhalt1 still
                ' names the element that owns the text.
                If (.NodeType = XmlNodeType.Text) Then
                    Inhalt2 = .Value

                    ' Track points keep ele and time, while waypoints also keep name and desc. The
                    ' waypoint values are collected but never written, because no row is added at
                    ' the end of a wpt.
                    If Typ = "trk" Then

                        If Inhalt1 = "ele" Then
                            elev = Inhalt2
                        End If

                        If Inhalt1 = "time" Then

                            Timeparameter = Inhalt2

                            Date1 = Teil1(Timeparameter, "T")
                            Time = Teil2(Timeparameter, "T")
                            Time = Mid(Time, 1, Len(Time) - 1)

                        End If

                    End If

                    If Typ = "wpt" Then

                        If Inhalt1 = "name" Then
                            name = Inhalt2
                        End If

                        If Inhalt1 = "desc" Then
                            name = Inhalt2
                        End If

                        If Inhalt1 = "ele" Then
                            elev = Inhalt2
                        End If

                        If Inhalt1 = "time" Then

                            Timeparameter = Inhalt2

                            Date1 = Teil1(Timeparameter, "T")
                            Time = Teil2(Timeparameter, "T")
                            Time = Mid(Time, 1, Len(Time) - 1)
                            Time = Replace(Time, "Z", "")
                            Date1 = Replace(Date1, "Z", "")

                        End If


                    End If

                End If

                If (.NodeType = XmlNodeType.EndElement And .Name = "wpt") Then

                End If


                ' Unlike ReadGPX, there is no latitude check here, so every track point adds a
                ' row.
                If (.NodeType = XmlNodeType.EndElement And .Name = "trkpt") Then

                    Time = Replace(Time, "Z", "")
                    DG.Rows.Add(Date1 & " " & Time, lat, lon, elev)
                    ' Reset vars
                    Inhalt2 = ""
                    Inhalt1 = ""
                    Inhalt3 = ""
                    elev = "0"
                    name = ""
                    Date1 = ""
                    Time = ""

                End If


            Loop
        End With
        reader.Close()
        reader = Nothing

        Exit Sub

Err_:
        FileClose()
        If reader IsNot Nothing Then reader.Close()
        MsgBox("Error during import GPX!" & vbNewLine & Err.Description & vbNewLine & "Source: " & Err.Source)

    End Sub

    ''' <summary>
    ''' Refills messdaten and WEGmessdaten from the grid, storing each row's position under two
    ''' different keys.
    ''' </summary>
    Public Sub ReadCords()
        messdaten.clear()
        WEGmessdaten.clear()
        For t As Integer = 0 To DG.Rows.Count - 1
            ' TP is refilled from columns 1 and 2 for each row before both Add calls use it.
            TP.Lat = MakeZahl(DG.Item(1, t).Value)
            TP.Lng = MakeZahl(DG.Item(2, t).Value)
            ' Rows whose column 0 holds two characters or fewer are skipped.
            If Len(DG.Item(0, t).Value) > 2 Then
                Try
                    ' The key is column 0 after the space, which is the time part of ReadGPX's
                    ' "date time" text. Any exception from Add is swallowed so the row can still
                    ' reach WEGmessdaten.
                    messdaten.Add(Teil2(DG.Item(0, t).Value, " "), TP)
                Catch ex As Exception

                End Try

                Try

                    ' The key is column 8 read as a number, and an exception here only skips this
                    ' row for WEGmessdaten.
                    WEGmessdaten.Add(MakeZahl(DG.Item(8, t).Value), TP)
                Catch ex As Exception

                End Try

            End If
        Next

    End Sub

    ''' <summary>
    ''' Sums, for each row, the straight-line distance that combines horizontal distance and climb,
    ''' and writes the running total to column 11.
    ''' </summary>
    Private Sub Calc3D()
        Dim WegDif As Double
        Dim HoehenDif As Double
        Dim AbsDist As Double
        Dim AbsDistTotal As Double
        ' The loop runs from row 1 to the second-to-last row. Row 0 gets no total and the last row
        ' is not processed.
        For t As Integer = 0 To DG.Rows.Count - 2
            If t > 0 Then
                ' Column 4 is read as kilometres when ss.Entfernung is "km" and converted to
                ' metres; otherwise it is taken as metres.
                If ss.Entfernung = "km" Then WegDif = MakeZahl(DG.Item(4, t).Value) * 1000
                If ss.Entfernung <> "km" Then WegDif = MakeZahl(DG.Item(4, t).Value)
                HoehenDif = MakeZahl(DG.Item(3, t).Value) - MakeZahl(DG.Item(3, t - 1).Value)
                ' For example, 0.3 km and a 40 m climb give sqrt(300² + 40²) = sqrt(91600) ≈
                ' 302.65 m.
                AbsDist = Sqrt((WegDif * WegDif) + (HoehenDif * HoehenDif))
                AbsDistTotal = AbsDistTotal + AbsDist
                ' The total is written back in the same unit as column 4, so the example adds
                ' about 0.30265 in km mode.
                If ss.Entfernung <> "km" Then DG.Item(11, t).Value = AbsDistTotal
                If ss.Entfernung = "km" Then DG.Item(11, t).Value = AbsDistTotal / 1000
            End If
        Next
    End Sub

End Class
