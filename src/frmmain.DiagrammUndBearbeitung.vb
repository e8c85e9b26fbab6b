' Links the chart GR1, the grid DG and the map, and handles track editing and saving. Show3DWeg
' plots grid data and sets DiagramMode. Moving the mouse over GR1 then selects the matching grid
' row and looks up a map position in messdaten or WEGmessdaten, keyed by the cursor text in
' tspoint. That position moves TOP_MARKER's first marker, and the map too when MoveMap is set.
' During track editing the delete handlers only blank column 10, and EndTrackEdit then rebuilds
' the grid from rows whose column 10 is still non-empty and recalculates the track. The save
' handlers check Lizenz, choose a writer by file extension and write the first ten grid columns as
' semicolon-separated lines.
Imports NationalInstruments
Imports NationalInstruments.UI
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears plots 0 and 1 and appends one point per data row to plot 0, with column 8 as X and
    ''' column 11 as Y, so point index N matches grid row N. Setting DiagramMode to "W" makes
    ''' GR1_MouseMove treat the cursor X value as a distance key into WEGmessdaten. InitCurser runs
    ''' again after Refresh, so the cursor is centred on the axis ranges as they stand after
    ''' plotting.
    ''' </summary>
    Public Sub Show3DWeg(ByVal col As Object)
        InitCurser()

        GR1.XAxes(0).MajorDivisions.LabelFormat = New NationalInstruments.UI.FormatString(FormatStringMode.Numeric, "0.000")

        GR1.Plots(1).ClearData()
        GR1.Plots(0).ClearData()

        ' Stops at Rows.Count - 2, which skips the grid's trailing new-row line.
        For X = 0 To DG.Rows.Count - 2
            Dim xx, yy As Double
            xx = MakeZahl(DG(8, X).Value)
            yy = MakeZahl(DG(11, X).Value)
            ' Keeps the plot's history capacity ahead of the point count, so earlier points stay
            ' in the plot; for example, before point 0 the capacity is 10.
            GR1.Plots(0).HistoryCapacity = X + 10
            GR1.Plots(0).PlotXYAppend(xx, yy)
        Next
        GR1.XAxes(0).Caption = DG.Columns(8).HeaderText
        GR1.YAxes(0).Caption = DG.Columns(11).HeaderText & " [m]"
        GR1.Refresh()
        DiagramMode = "W"

        tspoint.Text = "0"
        InitCurser()
    End Sub


    Private Sub NeuBerechnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TrackAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub DiagrammErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub WegÜberZeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WegÜberZeitToolStripMenuItem.Click
        ShowDiagram(8)
    End Sub

    Private Sub HöheÜberZeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HöheÜberZeitToolStripMenuItem.Click
        ShowDiagram(3)
    End Sub

    Private Sub BeschleunigungÜberZeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeschleunigungÜberZeitToolStripMenuItem.Click
        ShowDiagram(7)
    End Sub

    Private Sub GeschwindigkeitÜberZeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeschwindigkeitÜberZeitToolStripMenuItem.Click
        ShowDiagram(6)
    End Sub

    Private Sub HöhenprofilToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HöhenprofilToolStripMenuItem.Click
        ShowHoehenDiagram(3)
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves the current track untouched. Otherwise the file is read,
    ''' calculated, drawn on the map and its coordinates read, in that order, before the chart is
    ''' built.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        OFD.Filter = "GPX|*.gpx"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim FName As String
        FName = OFD.FileName
        ReadGPX(FName)
        CalcGPX(True)
        AddTrackToMap()
        ReadCords()
        ShowHoehenDiagram(3)
    End Sub


    Private Sub DiagrammToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiagrammToolStripMenuItem.Click

    End Sub

    Private Sub InitCurser()
        ' Places the cursor at the midpoint of each axis range; for an X range of 0 to 10,
        ' XPosition becomes 5.
        GR1.Cursors(0).XPosition = GR1.XAxes(0).Range.Minimum + ((GR1.XAxes(0).Range.Maximum - GR1.XAxes(0).Range.Minimum) / 2)
        GR1.Cursors(0).YPosition = GR1.YAxes(0).Range.Minimum + ((GR1.YAxes(0).Range.Maximum - GR1.YAxes(0).Range.Minimum) / 2)

    End Sub

    Private Sub SplitContainer2_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer2.Paint

    End Sub

    Private Sub GR1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GR1.MouseDown
        ' Keeps the marker tooltip showing while the mouse is pressed on the chart; GR1_MouseLeave
        ' sets it back to OnMouseOver. Any exception, such as from a marker collection with no
        ' markers, is ignored.
        Try
            TOP_MARKER.Markers(0).ToolTipMode = MarkerTooltipMode.Always
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GR1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GR1.MouseLeave
        On Error Resume Next
        If TOP_MARKER.Markers(0) Is Nothing Then Exit Sub
        TOP_MARKER.Markers(0).ToolTipMode = MarkerTooltipMode.OnMouseOver
    End Sub

    Private Sub GR1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GR1.MouseMove
        Try
            Dim Index As Integer
            ' GetCurrentIndex gives the data-point index under the cursor, or -1. That index is
            ' used as a grid row because the plot holds one point per data row, in row order.
            Index = GR1.Cursors(0).GetCurrentIndex
            ' Only indexes of data rows, below the new-row line at Rows.Count - 1, select and scroll
            ' a grid row.
            If (Index > -1 And Index < DG.Rows.Count - 1) Then
                DG.Rows(Index).Selected = True
                DG.FirstDisplayedScrollingRowIndex = Index

            End If
            ' In "Z" mode the cursor X value is converted to a Date and its text is reduced by
            ' Teil2. The result becomes the key into messdaten. When X is not above 0, tspoint
            ' keeps its previous text and the previous key is looked up again.
            If DiagramMode = "Z" Then
                Dim xx As Double
                xx = GR1.Cursors(0).XPosition()
                If MakeZahl(xx.ToString) > 0 Then
                    tspoint.Text = CDate(DataConverter.Convert(MakeZahl(GR1.Cursors(0).XPosition), GetType(Date)))
                    tspoint.Text = Teil2(tspoint.Text, " ")
                End If

                'Position ermitteln
                If messdaten.TryGetValue(tspoint.Text, TP) = True Then
                    TOP_MARKER.Markers(0).Position = TP
                    TOP_MARKER.Markers(0).ToolTipText = "Position um " & vbCrLf & tspoint.Text
                    If MoveMap = True Then
                        GMap1.Position = TP
                    End If
                End If

            End If
            If DiagramMode = "W" Then 'Also Wegdiagramm
                Dim xx As Double
                xx = GR1.Cursors(0).XPosition()
                If MakeZahl(xx.ToString) > 0 Then
                    ' In "W" mode the key is the cursor X value as text, so the marker moves only
                    ' when that text equals a WEGmessdaten key exactly.
                    tspoint.Text = GR1.Cursors(0).XPosition()
                End If
                If WEGmessdaten.TryGetValue(tspoint.Text, TP) = True Then
                    Try
                        TOP_MARKER.Markers(0).Position = TP
                        If MoveMap = True Then
                            GMap1.Position = TP
                        End If
                        ' The tooltip unit follows ss.Entfernung. If it is neither "km" nor "m",
                        ' the tooltip text stays as it was.
                        If ss.Entfernung = "km" Then TOP_MARKER.Markers(0).ToolTipText = "Position nach " & vbCrLf & Format(MakeZahl(tspoint.Text), "0.00") & " km"
                        If ss.Entfernung = "m" Then TOP_MARKER.Markers(0).ToolTipText = "Position nach " & vbCrLf & Format(MakeZahl(tspoint.Text), "0.00") & " m"
                    Catch ex As Exception
                    End Try
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub GR1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GR1.MouseUp

    End Sub


    Private Sub GR1_PlotDataChanged(ByVal sender As System.Object, ByVal e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles GR1.PlotDataChanged

    End Sub


    Private Sub ZoomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem.Click
        ' Any exception from changing the zoom is ignored, and the label then shows whatever zoom
        ' the map holds.
        Try
            GMap1.Zoom += 1
        Catch ex As Exception

        End Try
        TSLZoom.Text = " " & GMap1.Zoom & " "
    End Sub

    Private Sub ZoomToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem1.Click
        Try
            GMap1.Zoom -= 1
        Catch ex As Exception

        End Try
        TSLZoom.Text = " " & GMap1.Zoom & " "
    End Sub

    Private Sub TrackAufKarteAnzeigenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackAufKarteAnzeigenToolStripMenuItem1.Click
        AddTrackToMap()
    End Sub

    Private Sub GPXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPXToolStripMenuItem.Click
        CalcGPX(True)
        Calc3D()
    End Sub

    ''' <summary>
    ''' Opens frmedit and swaps the start and end menu items, so only one of them is enabled at a
    ''' time. The red status text stays until EndTrackEdit resets it.
    ''' </summary>
    Private Sub TrackBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPtrackStarten.Click
        frmedit.Show()
        TSMPTrackBeenden.Enabled = True
        TSMPtrackStarten.Enabled = False
        tsstatus.Text = "       Track Bearbeitung"
        tsstatus.ForeColor = Color.Red : tsstatus.Visible = True
    End Sub

    Private Sub TSMPTrackBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMPTrackBeenden.Click
        EndTrackEdit()
    End Sub

    ''' <summary>
    ''' The menu items are swapped back whether or not the changes are accepted. On Yes, each kept
    ''' row is serialised, the grid and map overlays are cleared, and the grid is rebuilt from the
    ''' saved strings before the track is recalculated and redrawn.
    ''' </summary>
    Private Sub EndTrackEdit()
        Dim str As String
        On Error GoTo Code
        Dim i1 As Integer
        Dim cols As New List(Of String)
        Dim i As Integer
        Dim Parts(15) As String

        cols.Clear()
        ' EndEdit commits a cell edit still in progress, so its value is included when the rows
        ' are read.
        DG.EndEdit()
        DG.RefreshEdit()
        DG.Refresh()
        TSMPTrackBeenden.Enabled = False
        TSMPtrackStarten.Enabled = True
        If MsgBox("Sollen die Änderungen übernommen werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Trackbearbeitung") = MsgBoxResult.Yes Then
            For i = 0 To DG.Rows.Count - 2 Step 1
                ' A row is kept only when column 10 is non-empty; the delete handlers blank that
                ' column to mark rows for removal.
                If Len(DG.Rows(i).Cells(10).Value) > 0 Then
                    For i1 = 0 To 12 Step 1
                        ' Joins cells 0 to 12 with ";". str starts as Nothing, which concatenates
                        ' as an empty string, and the trailing ";" is cut off, so 13 values give
                        ' 13 fields.
                        str = str & DG.Rows(i).Cells(i1).Value & ";"
                    Next
                    str = Mid(str, 1, Len(str) - 1)
                    cols.Add(str)
                    str = ""
                End If
            Next
            ' Routes and markers are cleared before the grid is rebuilt, so AddTrackToMap and
            ' ReadCords draw only the kept rows.
            TOP_TRACKS.Routes.Clear()
            TOP_EDIT.Markers.Clear()
            TOP_MARKER.Markers.Clear()
            DG.Rows.Clear()

            For i = 0 To cols.Count - 1 Step 1
                str = cols.Item(i)
                Parts = Split(str, ";")
                DG.Rows.Add(Parts(0), Parts(1), Parts(2), Parts(3), Parts(4), Parts(5), Parts(6), Parts(7), Parts(8), Parts(9), Parts(10), Parts(11), Parts(12))
            Next

            CalcGPX(True)
            AddTrackToMap()
            ReadCords()
        End If
        ' Edit markers are removed whether the answer was Yes or No.
        TOP_EDIT.Markers.Clear()
        tsstatus.Text = ""
        tsstatus.ForeColor = Color.Black
        tsstatus.Visible = False
        Exit Sub
Code:
        MsgBox(Err.Description & " 2", MsgBoxStyle.Critical)
        tsstatus.Text = ""
        tsstatus.ForeColor = Color.Black
        tsstatus.Visible = False


    End Sub

    Private Sub VerschiebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerschiebenToolStripMenuItem.Click
        TODO = "move"
    End Sub

    Private Sub TrackpunktLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackpunktLöschenToolStripMenuItem.Click
        Try
            Dim ind As Integer
            ' The marker's ToolTipText holds a 1-based row number that is converted to Integer, so
            ' a tooltip of "5" blanks column 10 of grid row 4 and hides the marker.
            ind = TOP_EDIT.Markers.Item(CurrentMarkerId).ToolTipText
            TOP_EDIT.Markers.Item(CurrentMarkerId).IsVisible = False
            DG.Rows(ind - 1).Cells(10).Value = ""
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub LöscheTrackVorDiesemPunktToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöscheTrackVorDiesemPunktToolStripMenuItem.Click
        On Error GoTo Code
        Dim i As Integer, c As Integer
        Dim ind As Integer
        ' ind is the marker's 1-based row number from its tooltip.
        ind = TOP_EDIT.Markers.Item(CurrentMarkerId).ToolTipText
        c = 0
        ' Column 10 is cleared for rows 0 up to and including this marker's row ind - 1. The rows
        ' themselves are only removed when editing ends.
        For i = 0 To ind - 1 Step 1
            If Len(DG.Rows(i).Cells(10).Value) > 0 Then
                DG.Rows(i).Cells(10).Value = ""
                c += 1
            End If
        Next
        ' Hides edit markers with an index up to and including CurrentMarkerId; later markers stay
        ' visible.
        For i = 0 To TOP_EDIT.Markers.Count - 1 Step 1
            If i > CurrentMarkerId Then

            Else
                TOP_EDIT.Markers.Item(i).IsVisible = False
            End If
        Next
        Exit Sub
Code:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub LöscheTrackNachDiesemPunktToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöscheTrackNachDiesemPunktToolStripMenuItem.Click
        On Error GoTo Code
        Dim i As Integer, c As Integer
        Dim ind As Integer
        ind = TOP_EDIT.Markers.Item(CurrentMarkerId).ToolTipText
        c = 0
        ' Starts at row ind, the row after the marker's own row ind - 1, so the marker's row is
        ' kept; with ind = 5, row 4 stays and rows 5 onward are blanked.
        For i = ind To DG.Rows.Count - 2 Step 1
            If Len(DG.Rows(i).Cells(10).Value) > 0 Then
                DG.Rows(i).Cells(10).Value = ""
            End If
        Next
        ' Hides edit markers with an index above CurrentMarkerId.
        For i = 0 To TOP_EDIT.Markers.Count - 1 Step 1
            If i > CurrentMarkerId Then
                TOP_EDIT.Markers.Item(i).IsVisible = False
            Else

            End If
        Next
        Exit Sub
Code:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        Dim fn As String
        If Lizenz = False Then
            MsgBox("Das speichern von Tracks ist nur in der lizensierten Version möglich", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Takes the file name from the window title after "-"; the save handlers set the title to
        ' "Trackalyzer - " & fn. An empty result or a No answer saves nothing.
        fn = Teil2(Me.Text, "-")
        fn = Trim(fn)
        If fn = "" Then Exit Sub
        If MsgBox("Überschreiben der Datei " & fn & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
        ' Extensions are compared exactly, so a name ending in ".GPX" matches no writer, yet the
        ' title is still updated.
        If IO.Path.GetExtension(fn) = ".gpx" Then SaveMarkedTrack(fn)
        If IO.Path.GetExtension(fn) = ".csv" Then SaveCSV(fn)
        If IO.Path.GetExtension(fn) = ".tal" Then SaveTAL(fn)
        Me.Text = "Trackalyzer - " & fn
    End Sub

    Private Sub TrackAufKarteAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackAufKarteAnzeigenToolStripMenuItem.Click
        AddTrackToMap()
    End Sub

    Private Sub KarteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KarteToolStripMenuItem.Click

    End Sub

    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        Dim fn As String
        If Lizenz = False Then
            MsgBox("Das speichern von Tracks ist nur in der lizensierten Version möglich", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SFD.Filter = "GPX|*.gpx|Trackalyzer Datei|*.tal|CSV Datei|*.csv"
        If SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        fn = SFD.FileName
        If fn = "" Then Exit Sub
        If IO.Path.GetExtension(fn) = ".gpx" Then SaveMarkedTrack(fn)
        If IO.Path.GetExtension(fn) = ".csv" Then SaveCSV(fn)
        If IO.Path.GetExtension(fn) = ".tal" Then SaveTAL(fn)
        Me.Text = "Trackalyzer - " & fn
    End Sub

    ''' <summary>
    ''' Writes a header line of the first ten column headers, then one line per data row with cells
    ''' 0 to 9, each followed by ";". Print adds no line break itself, so vbCrLf ends each line.
    ''' </summary>
    Public Sub SaveTAL(ByVal fname As String)
        Dim i As Integer, c As Integer
        Dim str As String
        On Error GoTo Code
        FileOpen(1, fname, OpenMode.Output)
        For c = 0 To 9 Step 1
            str = str & _
            (DG.Columns(c).HeaderText) & ";"
        Next
        Print(1, str & vbCrLf)
        str = ""
        For i = 0 To DG.Rows.Count - 2 Step 1
            For c = 0 To 9 Step 1
                str = str & _
                DG.Item(c, i).Value & ";"
            Next
            ' Every "." in a data line becomes ",", text values included; for example, 12.5 is
            ' written as 12,5. The header line is written unchanged.
            Print(1, Replace(str, ".", ",") + vbCrLf)
            str = ""
        Next

        FileClose(1)
        Exit Sub
Code:
        ' On error the message is shown and file number 1 is closed, so lines written before the
        ' error stay in the file.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Produces the same output as SaveTAL: the column headers, then cells 0 to 9 of each data row
    ''' with "." replaced by ",".
    ''' </summary>
    Public Sub SaveCSV(ByVal FName)
        Dim i As Integer, c As Integer
        Dim str As String
        On Error GoTo Code
        FileOpen(1, FName, OpenMode.Output)
        For c = 0 To 9 Step 1
            str = str & _
            (DG.Columns(c).HeaderText) & ";"
        Next
        Print(1, str & vbCrLf)
        str = ""
        For i = 0 To DG.Rows.Count - 2 Step 1
            For c = 0 To 9 Step 1
                str = str & _
                DG.Item(c, i).Value & ";"
            Next
            Print(1, Replace(str, ".", ",") + vbCrLf)
            str = ""
        Next

        FileClose(1)
        Exit Sub
Code:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        FileClose(1)
    End Sub
End Class
