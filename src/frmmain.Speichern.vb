' Writes, loads and clears track data held in the DG grid, the GR1 chart and the map overlays, and
' connects menu and toolbar items to those actions. In DG, column 0 holds the time, 1 the
' latitude, 2 the longitude, 3 the elevation, 8 is shown as distance, 9 holds the description and
' 12 holds a picture name. The window caption carries the current file name: CleanAll sets it,
' SaveCurrentTrack reads it back to choose a writer by extension, then rewrites it. Loading a GPX
' file and creating a route both run CalcGPX(True), AddTrackToMap and ReadCords in that order
' after the grid is filled. Other handlers export the map or chart as JPEG, show or install the
' license, and fill the detail form from the current row.
Imports System.Text
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Threading
Imports Microsoft.VisualBasic.Strings
Imports System.Drawing.Drawing2D
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a GPX 1.1 file from the grid with the legacy FileOpen/Print API on file number 1.
    ''' Print adds no line break of its own, so each trkpt, ele and time of a point lands on one
    ''' line until the explicit vbCrLf. Any runtime error jumps to err_, which reports the error and
    ''' closes the file, so a partly written file can remain.
    ''' </summary>
    Public Sub SaveMarkedTrack(ByVal fname As String)
        On Error GoTo err_
        Dim ctext As String
        Dim i As Integer
        Dim time As String
        Dim A(0 To 4) As String

        ctext = "<?xml version='1.0' encoding='UTF-8' standalone='no' ?> "

        FileOpen(1, fname, OpenMode.Output)
        Print(1, ctext)
        ctext = "<gpx version='1.1' creator='MagicMaps Scout'  xsi:schemaLocation='http://www.topografix.com/GPX/1/1 http://www.topografix.com/GPX/1/1/gpx.xsd http://www.garmin.com/xmlschemas/TrackPointExtension/v1 http://www.garmin.com/xmlschemas/TrackPointExtensionv1.xsd' xmlns='http://www.topografix.com/GPX/1/1' xmlns:xsi='http://www.w3.org/2001/XMLSchema-instance' xmlns:gpxtpx='http://www.garmin.com/xmlschemas/TrackPointExtension/v1'> "
        Print(1, ctext & vbCrLf)
        ctext = "<trk>"
        Print(1, ctext & vbCrLf)
        ctext = "<name>" & Trackalyzer_Functions.CleanUTF("Track") & "</name>"

        Print(1, ctext & vbCrLf)
        ctext = "<trkseg>"
        Print(1, ctext & vbCrLf)

        ' Both passes stop at Rows.Count - 2, so the grid's last row is never written.
        For i = 0 To DG.Rows.Count - 2
            ' A row becomes a track point only if its description is empty and its time has more
            ' than one character. Rows with a description go into the waypoint pass instead. A
            ' one-character description fits neither test, so that row is written in neither pass.
            If Len(DG.Item(9, i).Value) < 1 And Len(DG.Item(0, i).Value) > 1 Then
                time = Replace(DG.Item(0, i).Value, " ", "T")
                A(0) = "<trkpt lat='"
                ' Decimal commas from a German-formatted cell become points, so "48,137" is
                ' written as "48.137" and the XML attribute parses.
                A(1) = Replace(DG.Item(1, i).Value, ",", ".")
                A(2) = "' lon='"
                A(3) = Replace(DG.Item(2, i).Value, ",", ".")
                A(4) = "'>"
                ctext = A(0) & A(1) & A(2) & A(3) & A(4)

                Print(1, ctext)
                ctext = "<ele>" & DG.Item(3, i).Value & " </ele>"
                Print(1, ctext)
                ctext = "<time>" & time & "Z </time>"
                Print(1, ctext)
                ctext = "</trkpt >"
                Print(1, ctext & vbCrLf)
            End If
        Next
        ctext = "</trkseg>" & vbCrLf
        Print(1, ctext)
        ctext = "</trk>" & vbCrLf & vbCrLf
        Print(1, ctext)

        ' The second pass writes waypoints after the track. A row with a description longer than
        ' one character gives a named waypoint, and a row with a picture name in column 12 gives a
        ' second waypoint with the same position. One row can therefore produce two wpt elements.
        For i = 0 To DG.Rows.Count - 2
            If Len(DG.Item(9, i).Value) > 1 Then
                Print(1, ("  <wpt lat='" & Replace(DG.Item(1, i).Value, ",", ".") & "' lon='" & Replace(DG.Item(2, i).Value, ",", ".") & "'>" & vbCrLf))

                Print(1, "<ele>" & DG.Item(3, i).Value & " </ele>" & vbCrLf)
                ' The description is XML-escaped because it is free text typed by the user.
                Print(1, "<name>" & Security.SecurityElement.Escape(DG.Item(9, i).Value) & " </name>")
                Print(1, "<sym>Waypoint</sym>" & vbCrLf)
                Print(1, "</wpt>")
                Print(1, vbCrLf)
            End If
            If Len(DG.Item(12, i).Value) > 1 Then
                Print(1, ("  <wpt lat='" & Replace(DG.Item(1, i).Value, ",", ".") & "' lon='" & Replace(DG.Item(2, i).Value, ",", ".") & "'>" & vbCrLf))

                Print(1, "<ele>" & DG.Item(3, i).Value & " </ele>" & vbCrLf)
                Print(1, "<name>" & "BILD:" & DG.Item(12, i).Value & " </name>")
                Print(1, "<sym>BILD</sym>" & vbCrLf)
                Print(1, "</wpt>")
                Print(1, vbCrLf)
            End If
        Next
        Print(1, "</gpx>")
        ' FileClose with no arguments closes every file opened through FileOpen.
        FileClose()
        Exit Sub
err_:
        MsgBox("Speichern fehlgeschlagen" & vbCrLf & Err.Description)
        FileClose()
    End Sub

    ''' <summary>
    ''' The ToolTipText of the selected edit marker is converted to an integer and used as a
    ''' one-based point number. For example, "5" selects grid row 4, and anything below 1 is clamped
    ''' to row 0. Cancelling the InputBox returns an empty string, which clears the description, so
    ''' that row is saved as a plain track point again.
    ''' </summary>
    Private Sub BeschreibungAngebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeschreibungAngebenToolStripMenuItem.Click
        Dim wpt As String
        Dim selected As Integer
        Try
            selected = TOP_EDIT.Markers(CurrentMarkerId).ToolTipText
            selected = selected - 1

            If selected < 0 Then
                selected = 0
            End If
            wpt = InputBox("geben Sie eine Beschreibung für diesen Trackpunkt an:", "Track bearbeiten", "Trackpunkt " & DG.Item(9, selected).Value)

            DG.Item(9, selected).Value = wpt


        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        SaveCurrentTrack()
    End Sub

    ''' <summary>
    ''' Takes the trimmed result of Teil2 on the caption as the target file name. It returns without
    ''' doing anything on an empty name or when the user declines to overwrite. A name whose
    ''' extension is not .gpx, .csv or .tal writes nothing, but the caption is still reset.
    ''' </summary>
    Sub SaveCurrentTrack()
        Dim filename As String
        filename = Teil2(Me.Text, "-")
        filename = Trim(filename)

        If filename = "" Then
            Exit Sub
        End If

        If MsgBox("Überschreiben der Datei " & filename & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If
        If IO.Path.GetExtension(filename) = ".gpx" Then
            SaveMarkedTrack(filename)
        End If
        If IO.Path.GetExtension(filename) = ".csv" Then
            SaveCSV(filename)
        End If
        If IO.Path.GetExtension(filename) = ".tal" Then
            SaveTAL(filename)
        End If
        Me.Text = "Trackalyzer - " & filename
    End Sub
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        If MsgBox("Sollen alle geladenen Daten gelöscht werden ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        CleanAll()
    End Sub
    ''' <summary>
    ''' Clears both chart plots, the grid and every map overlay. It re-enables only the track start
    ''' item and resets the caption, which gives SaveCurrentTrack a default name. Under On Error, a
    ''' failure skips the remaining clears and shows only the message.
    ''' </summary>
    Sub CleanAll()
        On Error GoTo err_
        GR1.Plots(0).ClearData()
        GR1.Plots(1).ClearData()
        DG.Rows.Clear()

        TSMPTrackBeenden.Enabled = False
        TSMPtrackStarten.Enabled = True

        TOP_DEFAULT.Markers.Clear()
        TOP_DEFAULT.Routes.Clear()

        TOP_TRACKS.Markers.Clear()
        TOP_TRACKS.Routes.Clear()
        TOP_MARKER.Markers.Clear()
        TOP_MARKER.Routes.Clear()

        TOP_EDIT.Markers.Clear()
        TOP_EDIT.Routes.Clear()

        TOP_GPS.Markers.Clear()
        TOP_GPS.Routes.Clear()

        TOP_POI.Routes.Clear()
        TOP_POI.Markers.Clear()
        Me.Text = "TrackAlyzer - Unbenannt.gpx"

        Exit Sub

err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If MsgBox("Sollen alle geladenen Daten gelöscht werden ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        CleanAll()
    End Sub

    Private Sub NeueRouteErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeueRouteErstellenToolStripMenuItem.Click

    End Sub




    ''' <summary>
    ''' Starts an empty route and enables the point-setting, correction and create tools for it.
    ''' </summary>
    Private Sub NeueRouteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeueRouteToolStripMenuItem.Click
        CleanAll()
        TSMPclick.Enabled = True
        TSMPcor.Enabled = True
        TSMPcreate.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns the collected points into a route through the same chain used after loading GPX. The
    ''' three route tools are disabled whether this succeeds or fails.
    ''' </summary>
    Private Sub TSMPcreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPcreate.Click
        On Error GoTo err_

        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        TSMPclick.Enabled = False
        TSMPcor.Enabled = False
        TSMPcreate.Enabled = False
        Exit Sub
err_:
        MsgBox(Err.Description)
        TSMPclick.Enabled = False
        TSMPcor.Enabled = False
        TSMPcreate.Enabled = False
    End Sub

    Private Sub TSMPclick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPclick.Click
        GMap1.Cursor = Cursors.Cross
        TODO = "set"
    End Sub

    ''' <summary>
    ''' Loads the chosen GPX into the grid, then recalculates, draws it on the map, reads the
    ''' coordinates and shows the elevation diagram with argument 3, in that order.
    ''' </summary>
    Private Sub GPXToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPXToolStripMenuItem1.Click
        Dim filename As String
        OFD.Filter = "GPX|*.gpx"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        filename = OFD.FileName
        Call ReadGPX(filename)
        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        ShowHoehenDiagram(3)
    End Sub

    Private Sub SpeichernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveMapView()
    End Sub
    ''' <summary>
    ''' Refreshes the map and waits one second before capturing, so the map can finish drawing. Only
    ''' bmp3 gets the caption and is saved.
    ''' </summary>
    Sub SaveMapView()
        Dim headlineFont As New Font("Arial", 9, FontStyle.Regular)
        Dim brush As New System.Drawing.SolidBrush(Drawing.Color.Blue)
        Dim headlineFont2 As New Font("Arial", 14, FontStyle.Bold)
        Dim caption As String
        Dim posX As Integer = 20
        Dim posY As Integer = 20
        Dim filename As String


        Try
            GMap1.Refresh()
            SFD.Filter = "Karten Abbild|*.jpg"
            If SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            filename = SFD.FileName

            ' A name shorter than three characters aborts.
            If Len(filename) < 3 Then
                Exit Sub
            End If
            If MsgBox("Beschriftung einfügen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Scpeichern") = MsgBoxResult.Yes Then
                Thread.Sleep(1000)
                ' The caption is built from dg2 rows 0, 1, 2 and 4, with column 0 as the label and
                ' column 1 as the value, one line each. Row 3 is skipped. It is drawn in blue
                ' 9-point Arial at (20, 20).
                caption = caption & dg2.Item(0, 0).Value & " " & dg2.Item(1, 0).Value & vbCrLf
                caption = caption & dg2.Item(0, 1).Value & " " & dg2.Item(1, 1).Value & vbCrLf
                caption = caption & dg2.Item(0, 2).Value & " " & dg2.Item(1, 2).Value & vbCrLf
                caption = caption & dg2.Item(0, 4).Value & " " & dg2.Item(1, 4).Value & vbCrLf
                Dim bmp1 As Bitmap = GMap1.ToImage()
                Dim bmp2 As Bitmap = GMap1.ToImage()
                Dim bmp3 As Bitmap = GMap1.ToImage()
                Dim g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp3)

                g.DrawString(caption, headlineFont, brush, posX, posY)
                bmp3.Save(filename, Imaging.ImageFormat.Jpeg)
                g.Dispose() : bmp1.Dispose() : bmp2.Dispose() : bmp3.Dispose()

            Else
                Thread.Sleep(1000)
                GMap1.ToImage().Save(filename, Imaging.ImageFormat.Jpeg)
                GMap1.ToImage().Save(filename, Imaging.ImageFormat.Jpeg)
                GMap1.ToImage().Save(filename, Imaging.ImageFormat.Jpeg)
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

        Exit Sub
    End Sub


    ''' <summary>
    ''' Saves the current GR1 chart as a JPEG. A cancelled dialog or a name shorter than three
    ''' characters stops without writing.
    ''' </summary>
    Private Sub SpeichernToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem2.Click
        Dim filename As String
        Try
            SFD.Filter = "Diagram|*.jpg"
            If SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            filename = SFD.FileName
            If Len(filename) < 3 Then
                Exit Sub
            End If
            GR1.ToImage().Save(filename, Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Reports the license state from the Lizenz flag and shows the licensee text LTEXT when it is
    ''' set.
    ''' </summary>
    Private Sub LizenzAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LizenzAnzeigenToolStripMenuItem.Click
        If Lizenz = False Then
            MsgBox("Diese Software ist nicht lizensiert." & vbCrLf & "Bitte lizensieren Sie diese Software unter www.vendor.example/trackalizer", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End If
        If Lizenz = True Then
            MsgBox("Lizensiert für : " & vbCrLf & vbCrLf & LTEXT, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected license file into the startup folder under the fixed name
    ''' trackalizergpx.dll. End then terminates the application, which is why the message asks for a
    ''' restart. A name shorter than three characters stops without copying.
    ''' </summary>
    Private Sub SoftwareLizensierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoftwareLizensierenToolStripMenuItem.Click
        Dim filename As String
        Try
            OFD.Filter = "Lizensdatei|*.ls"
            OFD.ShowDialog()
            filename = OFD.FileName
            If Len(filename) < 3 Then
                Exit Sub
            End If
            FileCopy(filename, Application.StartupPath & "\" & "trackalizergpx.dll")
            MsgBox("Vielen Dank für die Lizensierung!" & vbCrLf & "Bitte starten Sie die Software neu", MsgBoxStyle.OkOnly)
            End
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same license-file copy and shutdown as the menu item above.
    ''' </summary>
    Private Sub tsll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim filename As String
        Try
            OFD.Filter = "Lizensdatei|*.ls"
            OFD.ShowDialog()
            filename = OFD.FileName
            If Len(filename) < 3 Then
                Exit Sub
            End If
            FileCopy(filename, Application.StartupPath & "\" & "trackalizergpx.dll")
            MsgBox("Vielen Dank für die Lizensierung!" & vbCrLf & "Bitte starten Sie die Software neu", MsgBoxStyle.OkOnly)
            End
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub SplitContainer2_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer2.Paint

    End Sub

    Private Sub DG_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellContentClick

    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        Detail()
    End Sub

    ''' <summary>
    ''' Shows frmdetail before filling it, then copies the current row's time, raw and converted
    ''' coordinates, elevation, column 8 and description into its text boxes. The converted pair
    ''' comes from passing columns 1 and 2 to MakeMinNORD and MakeMinWEST.
    ''' </summary>
    Sub Detail()
        frmdetail.Show()
        Dim index As Integer
        Dim xCor As String
        Dim yCor As String


        Try
            frmdetail.txtpoint.Text = DG.CurrentRow.Index
            index = DG.CurrentRow.Index
            xCor = MakeMinNORD(DG.Item(1, index).Value)
            yCor = MakeMinWEST(DG.Item(2, index).Value)

            With frmdetail
                .txtzeit.Text = DG.Item(0, index).Value
                .txtcor1.Text = DG.Item(1, index).Value & " " & DG.Item(2, index).Value
                .txtcor2.Text = xCor & " " & yCor
                .TextBox1.Text = DG.Item(3, index).Value
                .txtstrecke.Text = DG.Item(8, index).Value
                .txtbeschreibung.Text = DG.Item(9, index).Value

            End With
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub DetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem.Click
        Detail()
    End Sub

    ''' <summary>
    ''' Sets the map tiles to GMap.NET's OpenCycleMap provider.
    ''' </summary>
    Private Sub OSMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OSMToolStripMenuItem.Click
        GMap1.MapProvider = GMap.NET.MapProviders.OpenCycleMapProvider.Instance
    End Sub

    Private Sub BingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BingToolStripMenuItem.Click
        ' Sets the map tiles to GMap.NET's OpenStreet4U provider.
        GMap1.MapProvider = GMap.NET.MapProviders.OpenStreet4UMapProvider.Instance
    End Sub


    Private Sub ÜberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberToolStripMenuItem.Click
        frmabout.Show()
    End Sub


End Class
