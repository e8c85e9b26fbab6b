' Connects to a GPS receiver on a serial port, shows live NMEA data and records a track. Opening
' frmmain.SP1 at 4800 baud starts frmmain.Timer1 at 500 ms. Each change of txtlog is then parsed
' as one sentence, which fills the fields, moves TOP_GPS's first marker and adds to GPSPunkte.
' After more than 20 updates the points can be copied into frmmain.DG with an average row.
Imports System.IO.Ports
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Public Class frmGPS

    Public GPSPunkte As New List(Of PointLatLng)
    ''' <summary>
    ''' Counts changes of txtlog, not positions, so sentences without coordinates also raise it.
    ''' </summary>
    Public Count As Long
    Public N, W As Double

    ''' <summary>
    ''' Closing stops the port and empties markers and routes, and any error, such as an already
    ''' closed port, is swallowed so the form still closes.
    ''' </summary>
    Private Sub frmGPS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            frmmain.SP1.Close()
            TOP_GPS.Markers.Clear()
            TOP_GPS.Routes.Clear()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmGPS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim port As String
        Dim coms As String() = SerialPort.GetPortNames()
        Debug.WriteLine("Nachfolgende Ports wurden auf dem System gefunden:")
        For Each port In coms
            cmbport.Items.Add(port)
        Next
        ' The loop variable keeps its last value, so the last port found is preselected; with no
        ' ports it stays Nothing and the box is empty.
        cmbport.Text = port
        Button3.Enabled = False
        Count = 0
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The marker is added before the port opens so that it is Markers(0), which the parser
        ' moves.
        TOP_GPS.Markers.Add(GPSMarker)
        Button3.Enabled = False
        Count = 0
        frmmain.SP1.BaudRate = 4800
        Try
            frmmain.SP1.PortName = cmbport.Text
            frmmain.SP1.Open()
        Catch ex As Exception
            ' A port that is busy, already open or missing is reported, and its marker taken back.
            TOP_GPS.Markers.Remove(GPSMarker)
            MsgBox(Err.Description)
            Exit Sub
        End Try
        frmmain.Timer1.Interval = 500
        frmmain.Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            frmmain.SP1.Close()
            TOP_GPS.Markers.Clear()
            TOP_GPS.Routes.Clear()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtlog_TextChanged(sender As Object, e As EventArgs) Handles txtlog.TextChanged
        Dim COL As Color = Color.White

        Dim parser1 As NMEA.NMEASentence = NMEA.NMEAParser.Parse(txtlog.Text + vbNewLine)
        ' By NMEA field order, GPGSA parameters(1) is the fix mode, and GPGGA parameters 1, 3, 5,
        ' 6 and 8 are latitude, longitude, fix quality, satellites and altitude.
        If Teil1(txtlog.Text, ",") = "$GPGSA" Then
            txtfix.Text = parser1.parameters(1)
        End If
        If Teil1(txtlog.Text, ",") = "$GPGGA" Then
            txtlat.Text = parser1.parameters(1)
            txtlon.Text = parser1.parameters(3)
            txtfix2.Text = parser1.parameters(5)  'GPS FIX
            txtsats.Text = parser1.parameters(6)
            txtalt.Text = parser1.parameters(8)

            ' Without a fix the coordinate fields are empty, and the position stays.
            If txtlat.Text <> "" And txtlon.Text <> "" Then
                Dim m As New PointLatLng
                m.Lat = CDbl(txtlat.Text)
                m.Lng = CDbl(txtlon.Text)
                TOP_GPS.Markers(0).Position = m
                GPSPunkte.Add(m)
            End If
        End If
        ' GSA fix mode 1 means no fix (red), 2 a 2D fix (orange) and 3 a 3D fix (green); any other
        ' value leaves both boxes white.
        If txtfix.Text = "1" Then
            COL = Color.Red
        End If
        If txtfix.Text = "2" Then
            COL = Color.Orange
        End If
        If txtfix.Text = "3" Then
            COL = Color.LightGreen
        End If
        txtfix.BackColor = COL
        txtfix2.BackColor = COL
        ' The route is built from all points so far, and the map zooms to fit it.
        Dim ro As New GMap.NET.WindowsForms.GMapRoute(GPSPunkte, "GPS")
        Count += 1
        txtcount.Text = Count
        ' The track button unlocks from the 21st update.
        If Count > 20 Then
            Button3.Enabled = True
        End If
        ro.Stroke.Color = Color.LightGreen
        TOP_GPS.Routes.Add(ro)
        frmmain.GMap1.ZoomAndCenterRoute(ro)
        frmmain.GMap1.Refresh()
    End Sub

    Private Sub txtlon_TextChanged(sender As Object, e As EventArgs) Handles txtlon.TextChanged
        txtlon2.Text = MakeMinWEST(Replace(txtlon.Text, ",", "."))
    End Sub

    Private Sub txtlat_TextChanged(sender As Object, e As EventArgs) Handles txtlat.TextChanged
        txtlat2.Text = MakeMinNORD(Replace(txtlat.Text, ",", "."))
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If MsgBox("Aufzeichnung in Karte als Track laden?" + vbNewLine + "Alle Kartendaten werden gelöscht", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim c As Double
        Dim lat, lon As Double
        ' Without a received position there is nothing to load.
        If GPSPunkte.Count = 0 Then Exit Sub

        ' The grid is emptied, then each point becomes a row with an empty first column, then
        ' latitude and longitude.
        frmmain.DG.Rows.Clear()

        For Each item As GMap.NET.PointLatLng In GPSPunkte
            frmmain.DG.Rows.Add({"", item.Lat, item.Lng})
            lat += item.Lat
            lon += item.Lng
            c += 1
        Next
        ' Example: (48, 11) and (50, 13) average to (49, 12).
        lat /= c
        lon /= c
        frmmain.DG.Rows.Add({"", lat, lon, "", "", "", "", "", "", "Durchschnitt: " & lat & " / " & lon})
        ' These run only once the grid holds every point and the closing average row.
        frmmain.AddTrackToMap()
        frmmain.CalcGPX(False)
    End Sub
End Class
