' Handles map-marker and folder commands on the main form. DelVisibleMarkers and
' DelNotVisibleMarkers compare each DG row's latitude (column 1) and longitude (column 2) with the
' current map edges, blank column 10 of the matching rows, then call EndTrackEdit once. The
' remaining handlers save the map view, open the album viewer, create data folders, switch the map
' provider and prefill the database form from the current track grids DG and dg2.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Xml.XPath
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears column 10 of each row lying strictly inside the view, skipping rows with an empty
    ''' latitude cell. For example, with a top of 48.2 and a bottom of 48.0, a row at latitude 48.1
    ''' passes the latitude test; a row at exactly 48.2 is kept.
    ''' </summary>
    Public Sub DelVisibleMarkers()
        Try


            ' The four edges are read fresh on every call, so the result depends on the current
            ' zoom and pan. They are the map's own corners, from its local point 0, 0.
            Dim gmaptop_lat = Me.GMap1.FromLocalToLatLng(0, 0).Lat
            Dim gmapbottom_lat = Me.GMap1.FromLocalToLatLng(0, Me.GMap1.Height).Lat
            Dim gmapleft_lon = Me.GMap1.FromLocalToLatLng(0, 0).Lng
            Dim gmapright_lon = Me.GMap1.FromLocalToLatLng(Me.GMap1.Width, Me.GMap1.Width).Lng

            ' Debug output only, printed in the order top, bottom, right, left.
            Debug.Print(gmaptop_lat & " " & gmapbottom_lat & " " & gmapright_lon & " " & gmapleft_lon)

            For i = 0 To DG.Rows.Count - 1
                If Len(DG.Item(1, i).Value) > 0 Then
                    If Trackalyzer_Functions.MakeZahl(DG.Item(1, i).Value) < gmaptop_lat And Trackalyzer_Functions.MakeZahl(DG.Item(1, i).Value) > gmapbottom_lat And Trackalyzer_Functions.MakeZahl(DG.Item(2, i).Value) < gmapright_lon And Trackalyzer_Functions.MakeZahl(DG.Item(2, i).Value) > gmapleft_lon Then
                        DG.Item(10, i).Value = ""
                    End If

                End If
            Next
            ' EndTrackEdit runs once, after every row has been cleared, rather than once per row.
            EndTrackEdit()
            LöscheSichtbareMarkerToolStripMenuItem1.Enabled = False
        Catch ex As Exception
            ' An error ends the method before EndTrackEdit and the menu change.
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' This reverses DelVisibleMarkers with Or, so a row is cleared as soon as any one coordinate
    ''' lies beyond an edge. A point exactly on an edge passes neither test, so neither method
    ''' clears it.
    ''' </summary>
    Public Sub DelNotVisibleMarkers()
        Try


            Dim gmaptop_lat = Me.GMap1.FromLocalToLatLng(0, 0).Lat
            Dim gmapbottom_lat = Me.GMap1.FromLocalToLatLng(0, Me.GMap1.Height).Lat
            Dim gmapleft_lon = Me.GMap1.FromLocalToLatLng(0, 0).Lng
            Dim gmapright_lon = Me.GMap1.FromLocalToLatLng(Me.GMap1.Width, Me.GMap1.Width).Lng

            Debug.Print(gmaptop_lat & " " & gmapbottom_lat & " " & gmapright_lon & " " & gmapleft_lon)

            For i = 0 To DG.Rows.Count - 1
                If Len(DG.Item(1, i).Value) > 0 Then
                    ' Example: a longitude of 11.7 with a right edge of 11.6 clears the row
                    ' whatever its latitude.
                    If Trackalyzer_Functions.MakeZahl(DG.Item(1, i).Value) > gmaptop_lat Or Trackalyzer_Functions.MakeZahl(DG.Item(1, i).Value) < gmapbottom_lat Or Trackalyzer_Functions.MakeZahl(DG.Item(2, i).Value) > gmapright_lon Or Trackalyzer_Functions.MakeZahl(DG.Item(2, i).Value) < gmapleft_lon Then
                        DG.Item(10, i).Value = ""
                    End If

                End If
            Next
            EndTrackEdit()
            LöscheSichtbareMarkerToolStripMenuItem1.Enabled = False
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub



    Private Sub DelRectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub KartenansichtSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KartenansichtSpeichernToolStripMenuItem.Click
        SaveMapView()
    End Sub

    Private Sub BildbetrachterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BildbetrachterToolStripMenuItem.Click
        Try
            ' Any exception from showing or closing these forms is swallowed, so a failure shows
            ' no message.
            frmAlbumView.Show()
            frmalbum.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AllgemeinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllgemeinToolStripMenuItem.Click
        ' Selects the fixed folder name "Allgemein".
        SetOrdner("Allgemein")
    End Sub

    Private Sub OrdnerAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdnerAnzeigenToolStripMenuItem.Click
        ' Shows the path held in Trackalyzer_Values, while new folders below are created under
        ' My.Settings.Datapfad.
        MsgBox(Trackalyzer_Values.DataPfad)
    End Sub

    Private Sub NeuToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem2.Click
        Dim ordnerName = InputBox("Bitte geben Sie einen Ordnernamen ein")
        ' Blank input, including the empty string InputBox returns on Cancel, creates nothing. The
        ' name itself is not trimmed before use.
        If Len(Trim(ordnerName)) > 0 Then
            ' A folder that exists already, or a name the system refuses, is reported.
            Try
                MkDir(My.Settings.Datapfad & "\" & ordnerName)
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the database form from the current track. Latitude and longitude come from the first
    ''' DG row, and date from DG row 2. Distance, speed and time come from dg2 rows 0, 4 and 2.
    ''' Orange marks the fields left for the user. There is no Try, so fewer rows in DG or dg2 raise
    ''' an unhandled error.
    ''' </summary>
    Private Sub TrackDerDatenbankHinzufügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackDerDatenbankHinzufügenToolStripMenuItem.Click
        frmdatabase.Show()
        ' The database is read before its grid is used below for the next track number.
        frmdatabase.readDataBase("*", "X")
        frmdatabase.dg.Enabled = False

        frmdatabase.txtName.Text = Me.ToolStripTextBox1.Text
        frmdatabase.txtdesc.Text = ""
        frmdatabase.txtdesc.BackColor = Color.Orange
        frmdatabase.txtlat.Text = DG.Item(1, 0).Value
        frmdatabase.txtlon.Text = DG.Item(2, 0).Value
        frmdatabase.txtdistance.Text = dg2.Item(1, 0).Value
        frmdatabase.txtspeed.Text = dg2.Item(1, 4).Value
        frmdatabase.txtzeit.Text = dg2.Item(1, 2).Value
        ' This takes the second-to-last row of the database grid (the last track) and adds one.
        ' For example, "7" becomes "08". An empty database has only the new-row line, whose blank
        ' ID becomes "01".
        Dim num = Trim(Str(Val(frmdatabase.dg.Item(1, Math.Max(frmdatabase.dg.Rows.Count - 2, 0)).Value) + 1))
        ' Padding stops at two digits, so 99 plus one gives "100".
        If Len(num) < 2 Then num = "0" & num


        ' Example: ID "08" and name "Alpen" give "08_Alpen.gpx".
        frmdatabase.txtDatei.Text = num & "_" & frmdatabase.txtName.Text & ".gpx"
        frmdatabase.txtBild.Text = ""
        frmdatabase.txtBild.BackColor = Color.Orange
        frmdatabase.txtdatum.Text = DG.Item(0, 2).Value
        frmdatabase.cmdAb.Visible = True
        frmdatabase.cmbADD.Visible = True
        frmdatabase.cmbTyp.Visible = True
        frmdatabase.cmbTyp.BackColor = Color.Orange

    End Sub

    Private Sub InitMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitMapToolStripMenuItem.Click
        Initial_Map()
    End Sub

    Private Sub SateliteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SateliteToolStripMenuItem.Click
        ' Switches to Bing hybrid imagery; nothing here stores the choice.
        GMap1.MapProvider = BingHybridMapProvider.Instance
    End Sub

    Private Sub LöscheNichtSichtbareMarkerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöscheNichtSichtbareMarkerToolStripMenuItem.Click
        DelNotVisibleMarkers()
    End Sub
End Class
