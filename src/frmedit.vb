' Marks a track on the main form's map at roughly a user-chosen spacing. Load fills the spacing
' choices. Button1 walks the main form's grid rows, adds markers to the TOP_EDIT overlay and
' writes each marked row's number into grid column 10. Button2 resets the track menu items and
' closes without marking.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Public Class frmedit
    Private Sub frmedit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Spacing steps run from 1 to 2000, and 5 is preselected below.
        cmbm.Items.Add(1)
        cmbm.Items.Add(2)
        cmbm.Items.Add(5)
        cmbm.Items.Add(10)
        cmbm.Items.Add(20)
        cmbm.Items.Add(50)
        cmbm.Items.Add(100)
        cmbm.Items.Add(200)
        cmbm.Items.Add(500)
        cmbm.Items.Add(1000)
        cmbm.Items.Add(2000)
        cmbm.Text = 5
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling hides the status item and leaves the track menu in the state where a track
        ' can be started again.
        frmmain.tsstatus.Visible = False
        frmmain.TSMPTrackBeenden.Enabled = False
        frmmain.TSMPtrackStarten.Enabled = True
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim LRef As New PointLatLng
            frmmain.LöscheSichtbareMarkerToolStripMenuItem1.Enabled = True
            TOP_EDIT.Markers.Clear()
            Dim dscount As Integer = 0
            Dim marker As GMap.NET.WindowsForms.GMapMarker
            Dim marker2 As GMap.NET.WindowsForms.GMapMarker
            ' Text that is not a number throws here and ends in the message box below. With km
            ' distances the value is divided by 1000, so 5 becomes 0.005.
            Dim dis As Double = cmbm.Text
            If ss.Entfernung = "km" Then
                dis = dis / 1000
            End If
            Dim entf As Double = 0
            TOP_EDIT.Markers.Clear()
            LRef.Lat = MakeZahl(frmmain.DG.Item(1, 0).Value)
            LRef.Lng = MakeZahl(frmmain.DG.Item(2, 0).Value)
            ' The marker is built at RefPoint, but its position is then set to the first row's
            ' coordinates.
            marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(RefPoint, GMarkerGoogleType.blue_small)
            marker.Position = LRef
            marker.ToolTipText = "1"
            ' Column 10 holds the marker number, the row index + 1, so the start is 1.
            frmmain.DG.Item(10, 0).Value = 1
            TOP_EDIT.Markers.Add(marker)
            Dim cc As Integer
            For cc = 0 To frmmain.DG.Rows.Count - 2
                ' Column 4 is summed from the last marker on, and a marker is set only once the
                ' sum strictly passes dis. With dis 0.005 and 0.002 per row, rows 0 to 2 sum to
                ' 0.006, so row 2 gets marker 3 and the sum restarts.
                entf += MakeZahl(frmmain.DG.Item(4, cc).Value)
                If entf > dis Then
                    LRef.Lat = MakeZahl(frmmain.DG.Item(1, cc).Value)
                    LRef.Lng = MakeZahl(frmmain.DG.Item(2, cc).Value)
                    marker2 = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(LRef, GMarkerGoogleType.blue_small)
                    marker2.Position = LRef
                    marker2.ToolTipText = cc + 1
                    frmmain.DG.Item(10, cc).Value = cc + 1
                    marker2.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    TOP_EDIT.Markers.Add(marker2)
                    entf = 0
                End If

            Next
            TOP_EDIT.IsVisibile = True
            ' The end marker goes on row Rows.Count - 2, even if the loop already marked that row.
            LRef.Lat = MakeZahl(frmmain.DG.Item(1, frmmain.DG.Rows.Count - 2).Value)
            LRef.Lng = MakeZahl(frmmain.DG.Item(2, frmmain.DG.Rows.Count - 2).Value)
            marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(RefPoint, GMarkerGoogleType.blue_small)
            marker.Position = LRef
            ' After the loop cc equals Rows.Count - 1, the end row's index + 1.
            marker.ToolTipText = cc
            frmmain.DG.Item(10, frmmain.DG.Rows.Count - 2).Value = cc
            TOP_EDIT.Markers.Add(marker)
            frmmain.GMap1.Refresh()
            Me.Close()
        Catch ex As Exception
            ' Any failure, including indexing an empty grid, shows its message and leaves the form
            ' open.
            MsgBox(Err.Description)
        End Try
    End Sub
End Class
