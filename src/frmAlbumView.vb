''' <summary>
''' Shows the photos of the current data folder as a two-level tree and shows the selected photo
''' with its position on the main map. Photos are grouped either by a group part of each .jpg file
''' name (LoadData) or by the date read from the image (LoadDataTime). Both loaders make two passes
''' over the folder. The first pass builds the group nodes, and the second hangs each photo under
''' the node whose text matches its group, keeping the file name in the child's ToolTipText.
''' Selecting a node fills txtdat and txtGruppe, which the menu items then read, so they act on the
''' last selected photo; ZEITGELADEN records which loader ran last and decides how the track file is
''' found.
''' </summary>
Public Class frmAlbumView
    ''' <summary>
    ''' Icons for the tree, which nodes refer to by index; each load appends the gif files again.
    ''' </summary>
    Public myImageList As New ImageList

    ''' <summary>
    ''' True after the date view is loaded and False after a group view; the track menu uses it to
    ''' choose how to build the .gpx path.
    ''' </summary>
    Public ZEITGELADEN As Boolean = False

    Private Sub frmAlbumView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GBbars.Visible = False
        Try
            ' Fills the folder choice with the subfolders of the configured data path; a missing
            ' or unreadable path fails before the loop, lands in the Catch and leaves the list
            ' empty.
            For Each folder As String In IO.Directory.GetDirectories(My.Settings.Datapfad)
                Dim m As String
                ' The bare folder name, e.g. "C:\Data\Alps" gives "Alps".
                m = IO.Path.GetFileName(folder)
                Me.cmbFOLDER.Items.Add(m)
            Next
        Catch ex As Exception

            MsgBox("Überprüfen Sie die Systemeinstellungen und den Datenpfad")
        End Try

        ' Only shows the current folder name; LoadData reads DataPfad, not this box.
        cmbFOLDER.Text = ORDNER


        Me.LoadData()

    End Sub
    Public Sub LoadData()
        Try
            TreeView1.Nodes.Clear()
            GBbars.Visible = True
            ' The order of these four lines fixes the indices used below: 0 folder, 1 photo, 2
            ' selected photo, 3 track.
            myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "folder.gif")))
            myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "bild.gif")))
            myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "select.gif")))
            myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "track.gif")))
            TreeView1.ImageList = myImageList
            Dim Number As Integer

            Dim group_old_err As String
            group_old_err = " "
            Dim maxcount As Long
            ' pb2 counts photos within one pass and is reset between the two passes, so the .jpg
            ' count is its maximum; pb1 has two steps, one per pass.
            maxcount = JPGcount()
            pb2.Maximum = maxcount
            pb1.Maximum = 2
            pb1.Value = 0
            pb2.Value = 0
            pb1.Refresh()
            pb2.Refresh()
            ' First pass builds only the group nodes; the second pass hangs each photo under the
            ' node whose text equals its group prefix. The first pass needs the files sorted by
            ' name, so that the photos of a group follow each other.
            Dim Dateien As String() = IO.Directory.GetFiles(DataPfad)
            Array.Sort(Dateien, StringComparer.Ordinal)
            For Each t As String In Dateien
                ' LCase makes the test case-insensitive, so ".JPG" files count too.
                If LCase(IO.Path.GetExtension(t)) = ".jpg" Then
                    pb2.Value = pb2.Value + 1
                    pb2.Refresh()
                    Dim tmp As String = IO.Path.GetFileName(t)
                    Dim group_new As String = Teil1(tmp, "+")
                    'Gruppe
                    If group_new <> group_old_err Then
                        Debug.Print(LCase(IO.Path.GetExtension(t)) + "Gruppe-->" + group_new)
                        Me.TreeView1.Nodes.Add(group_new)

                        ' Groups starting with "00_" get the folder icon and all others the track
                        ' icon, matching the track menu, which treats "00_" groups as having no
                        ' .gpx file.
                        If Mid(group_new, 1, 3) = "00_" Then
                            TreeView1.Nodes(TreeView1.Nodes.Count - 1).SelectedImageIndex = 0
                            TreeView1.Nodes(TreeView1.Nodes.Count - 1).ImageIndex = 0
                        Else
                            TreeView1.Nodes(TreeView1.Nodes.Count - 1).SelectedImageIndex = 3
                            TreeView1.Nodes(TreeView1.Nodes.Count - 1).ImageIndex = 3
                        End If

                        group_old_err = group_new
                    End If


                End If
            Next
            pb1.Value = 1
            pb1.Refresh()
            pb2.Value = 0
            pb2.Refresh()
            ' This pass is unsorted because order does not matter here: each photo searches all
            ' group nodes by text.
            For Each t As String In IO.Directory.GetFiles(DataPfad)
                ' Number rises once for every file of any type and once more for each match, so it
                ' never repeats and gives each child a unique key.
                Number = Number + 1

                If LCase(IO.Path.GetExtension(t)) = ".jpg" Then
                    pb2.Value = pb2.Value + 1
                    pb2.Refresh()
                    Dim tmp As String = IO.Path.GetFileName(t)
                    Dim group_new As String = Teil1(tmp, "+")

                    For ii As Integer = 0 To TreeView1.Nodes.Count - 1
                        If group_new = TreeView1.Nodes(ii).Text Then
                            Number = Number + 1
                            Debug.Print("C=" & Number)
                            Dim bild As String = Teil1(tmp, "#")
                            bild = Teil2(bild, "+")
                            Dim bildNR As String
                            ' Str puts a leading space before a positive number; if the first file
                            ' matches, Number becomes 2 and the key is " 2", which the next lines
                            ' use to reach the new node.
                            bildNR = Str(Number)
                            ' The node shows the part of the name that Teil1 and Teil2 cut out,
                            ' while the tooltip keeps the whole file name, from which AfterSelect
                            ' rebuilds the path and coordinates.
                            TreeView1.Nodes(ii).Nodes.Add(bildNR, bild)
                            TreeView1.Nodes(ii).Nodes(bildNR).ToolTipText = tmp
                            TreeView1.Nodes(ii).Nodes(bildNR).ImageIndex = 1
                            TreeView1.Nodes(ii).Nodes(bildNR).SelectedImageIndex = 2
                            Debug.Print(TreeView1.Nodes(ii).Text + "------->>" + tmp)

                        End If
                    Next
                End If
            Next
            pb1.Value = 1
            GBbars.Visible = False
        Catch ex As Exception
            GBbars.Visible = False
            ' Any failure, such as a missing gif or data folder, hides the progress bars and stops
            ' the load, leaving the tree as far as it was built.
            MsgBox(Err.Description & vbCrLf & vbCrLf & "Überprüfen Sie die Systemeinstellungen und den Datenpfad")
        End Try
    End Sub

    ''' <summary>
    ''' The number of .jpg files in the data folder, the progress bars' maximum.
    ''' </summary>
    Function JPGcount() As Integer
        For Each t As String In IO.Directory.GetFiles(DataPfad)
            If LCase(IO.Path.GetExtension(t)) = ".jpg" Then JPGcount += 1
        Next
    End Function

    ''' <summary>
    ''' Builds the same two-level tree as LoadData, but groups photos by the date part of the
    ''' image's DateTime value, with colons turned into hyphens.
    ''' </summary>
    Public Sub LoadDataTime()
        TreeView1.Nodes.Clear()
        GBbars.Visible = True
        pb1.Value = 0
        myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "folder.gif")))
        myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "bild.gif")))
        myImageList.Images.Add(Image.FromFile(IO.Path.Combine(Application.StartupPath, "select.gif")))
        TreeView1.ImageList = myImageList
        Dim Number As Integer
        Dim group_new As String
        Dim ELTEM As New List(Of String)
        Dim group_old As String
        Dim group_old_err As String
        Dim FileName As String

        Dim JPEGINFO As New gma.Drawing.ImageInfo.Info

        group_old_err = " "
        Dim maxcount As Long
        maxcount = JPGcount()
        ' A "00-00-00" node is always created first, even when no photo yields that value.
        ELTEM.Add("00-00-00")
        pb2.Maximum = maxcount
        pb1.Maximum = 2
        pb1.Value = 0
        pb2.Value = 0
        pb1.Refresh()
        pb2.Refresh()
        ' Errors are caught per file, so a photo whose image info cannot be read is left out and
        ' the loop goes on.
        For Each t As String In IO.Directory.GetFiles(DataPfad)
            Try

                If LCase(IO.Path.GetExtension(t)) = ".jpg" Then
                    pb2.Value = pb2.Value + 1
                    pb2.Refresh()

                    JPEGINFO = New gma.Drawing.ImageInfo.Info(t)
                    group_new = JPEGINFO.DateTime
                    ' Cuts the DateTime value at the space, so photos are grouped by date alone
                    ' and not by time.
                    group_old = Teil1(group_new, " ")
                    group_new = Replace(group_old, ":", "-")
                    JPEGINFO = Nothing

                    Dim GIBTSSCHON As Boolean = False

                    ' A linear duplicate check keeps each date once; nodes follow the order in
                    ' which dates are first met, not date order.
                    For Each SEC As String In ELTEM
                        If SEC = group_new Then GIBTSSCHON = True
                    Next

                    If GIBTSSCHON = False Then
                        ELTEM.Add(group_new)
                    End If

                End If
            Catch ex As Exception
            End Try
        Next

        ' All date nodes get the folder icon, since this view has no track icons.
        For Each SEC As String In ELTEM
            TreeView1.Nodes.Add(SEC)
            TreeView1.Nodes(TreeView1.Nodes.Count - 1).SelectedImageIndex = 0
            TreeView1.Nodes(TreeView1.Nodes.Count - 1).ImageIndex = 0
        Next

        pb1.Value = 1
        pb2.Value = 0
        pb1.Refresh()
        pb2.Refresh()

        ' The second pass reads each image's info again to find its date node, using the same
        ' Number keys as LoadData.
        For Each t As String In IO.Directory.GetFiles(DataPfad)
            Try
                Number = Number + 1

                If LCase(IO.Path.GetExtension(t)) = ".jpg" Then
                    pb2.Value = pb2.Value + 1
                    pb2.Refresh()

                    JPEGINFO = New gma.Drawing.ImageInfo.Info(t)
                    group_new = JPEGINFO.DateTime
                    group_old = Teil1(group_new, " ")
                    group_new = Replace(group_old, ":", "-")
                    FileName = IO.Path.GetFileName(t)

                    JPEGINFO = Nothing

                    For ii As Integer = 0 To TreeView1.Nodes.Count - 1
                        If group_new = TreeView1.Nodes(ii).Text Then
                            Number = Number + 1
                            Debug.Print("C=" & Number)
                            Dim bild As String = Teil1(FileName, "#")
                            bild = Teil2(bild, "+")
                            Dim bildNR As String
                            bildNR = Str(Number)
                            TreeView1.Nodes(ii).Nodes.Add(bildNR, bild)
                            TreeView1.Nodes(ii).Nodes(bildNR).ToolTipText = FileName
                            TreeView1.Nodes(ii).Nodes(bildNR).ImageIndex = 1
                            TreeView1.Nodes(ii).Nodes(bildNR).SelectedImageIndex = 2
                            Debug.Print(TreeView1.Nodes(ii).Text + "------->>" + FileName)

                        End If
                    Next
                End If
            Catch ex As Exception

            End Try


        Next
        GBbars.Visible = False
    End Sub

    Private Sub frmAlbumView_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Fixed margins keep the tree and picture inside the form; the picture takes the width
        ' beside the tree less 30 pixels.
        TreeView1.Height = Me.Height - 120
        PictureBox1.Width = Me.Width - TreeView1.Width - 30
        PictureBox1.Height = Me.Height - 70

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        'Endlich hier!!!!!!!!!!!!!!!!!!!!!!!!!!!
        Try

            Dim pfad As String
            ' For a photo node, ToolTipText holds the file name, so this is the photo's full path;
            ' for a group node it is empty.
            txtdat.Text = DataPfad + "\" + e.Node.ToolTipText
            PictureBox1.Image = Nothing
            ' The picture loads from its path and is scaled with Zoom, which keeps the aspect
            ' ratio.
            PictureBox1.ImageLocation = DataPfad + "\" + e.Node.ToolTipText
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' A group node has no Parent, so this line throws and the empty Catch ends the
            ' handler; the map steps below run only for photos.
            txtGruppe.Text = e.Node.Parent.Text
            ' Takes the part of the name between "#" and the extension, which holds both
            ' coordinates separated by "_".
            pfad = Teil1(e.Node.ToolTipText, ".")
            pfad = Teil2(pfad, "#")

            ' Clearing the overlay first leaves at most one camera marker on the map.
            TOP_POI.Markers.Clear()

            Dim KOORD As GMap.NET.PointLatLng

            ' In the file name "!" stands for the decimal point, so "47!5" becomes "47.5" and Val
            ' gives 47.5; Val stops at the first character it cannot read and gives 0 for an empty
            ' part.
            KOORD.Lat = Val(Replace(Teil1(pfad, "_"), "!", "."))
            KOORD.Lng = Val(Replace(Teil2(pfad, "_"), "!", "."))
            If chkORT.Checked = True Then
                frmmain.GMap1.Position = KOORD
                frmmain.GMap1.Zoom = 15
                frmmain.GMap1.Refresh()
                Dim markergb As GMap.NET.WindowsForms.Markers.GMarkerGoogle = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(KOORD, Bitmap.FromFile(IO.Path.Combine(Application.StartupPath, "cam.png")))

                TOP_POI.Markers.Add(markergb)
            End If

            e.Node.ImageIndex = 1

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
  
    Private Sub TreeView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        ' Only the right button opens the menu, at the click point in tree coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(TreeView1, e.X, e.Y)
        End If
    End Sub

    Private Sub LAdeZugehörigenTrackToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LAdeZugehörigenTrackToolStripMenuItem.Click
        ' Runs frmmain.CleanAll before either branch draws on the map.
        frmmain.CleanAll()

        ' A "00_" group has no track, so every "00_" photo in the folder is shown as its own
        ' marker instead.
        If Mid(txtGruppe.Text, 1, 3) = "00_" Then
            For Each t As String In IO.Directory.GetFiles(DataPfad)
                Dim A1, B1 As String
                Dim Location As GMap.NET.PointLatLng
                Dim GoogleMarkerred As GMap.NET.WindowsForms.Markers.GMarkerGoogle

                If LCase(IO.Path.GetExtension(t)) = ".jpg" Then
                    A1 = IO.Path.GetFileName(t)
                  
                    If Mid(A1, 1, 3) = "00_" Then
                        B1 = Teil1(A1, ".")
                        B1 = Teil2(B1, "#")
                        Location.Lat = Val(Replace(Teil1(B1, "_"), "!", "."))
                        Location.Lng = Val(Replace(Teil2(B1, "_"), "!", "."))

                        ' Each marker's position is decoded from the file name the same way as in
                        ' AfterSelect, and the file name shows on mouse-over.
                        GoogleMarkerred = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Location, CType(28, GMap.NET.WindowsForms.Markers.GMarkerGoogleType))
                        GoogleMarkerred.ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
                        GoogleMarkerred.ToolTipText = "Bild:" + A1
                        TOP_POI.Markers.Add(GoogleMarkerred)
                    End If

                End If
            Next
        Else

            Dim GPXFILE As String
            ' In the group view the track is named after the group, DataPfad\group.gpx; in the
            ' date view the node is a date, so the name comes from the photo's full path up to
            ' "+".
            If ZEITGELADEN = False Then GPXFILE = DataPfad + "\" + txtGruppe.Text + ".gpx"
            If ZEITGELADEN = True Then GPXFILE = Teil1(txtdat.Text, "+") + ".gpx"

            ' This check runs on the photo's file name, which follows the data folder in txtdat.
            If Mid(txtdat.Text, Len(DataPfad) + 2, 3) = "00_" Then
                MsgBox("Zu diesem Bild existiert kein Track" + vbCrLf + "Wenn Sie alle Bilder aus den freien Gruppen anzeigen möchten, Laden sie bitte die Bilder nach Gruppen")
                Exit Sub
            End If

            ' The main form loads, computes and draws the track, then its coordinates and the
            ' elevation chart, in this order.
            frmmain.ReadGPX(GPXFILE)
            frmmain.CalcGPX(True)
            frmmain.AddTrackToMap()
            frmmain.ReadCords()
            frmmain.ShowHoehenDiagram(3)
        End If
    End Sub

    Private Sub DetailsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DetailsToolStripMenuItem.Click
        ' Any failure skips to the next line, so the box still appears, with empty parts for
        ' values that could not be read.
        On Error Resume Next
        Dim MAKER As String
        Dim MODEL As String
        Dim ZEIT As String
        Dim JPEGINFO As gma.Drawing.ImageInfo.Info
        ' txtdat holds the full path of the photo last selected in the tree.
        JPEGINFO = New gma.Drawing.ImageInfo.Info(txtdat.Text)
        ZEIT = JPEGINFO.DateTime
        MODEL = JPEGINFO.EquipModel
        MAKER = JPEGINFO.EquipMake
        MsgBox("Aufnahmedatum: " + ZEIT + vbCrLf + vbCrLf + "Kamera: " + MODEL + vbCrLf + vbCrLf + "Hersteller: " + MAKER + vbCrLf)

    End Sub

    Private Sub NachDatumToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NachDatumToolStripMenuItem.Click
        ' The flag is set after loading, so the track menu knows to take the file name from the
        ' photo path.
        LoadDataTime()
        ZEITGELADEN = True

    End Sub

    Private Sub NachGruppenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NachGruppenToolStripMenuItem.Click
        LoadData()
        ZEITGELADEN = False
    End Sub

    Private Sub EToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        GBbars.Visible = True
    End Sub

    Private Sub cmbFOLDER_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFOLDER.SelectedIndexChanged
        ' Reloading first makes Datapfad the saved value before the new folder path is built from
        ' it.
        My.Settings.Reload()
        ORDNER = cmbFOLDER.Text
        ' DataPfad and Databasefile both point into the chosen subfolder, and ORDNER is saved so
        ' the choice persists.
        DataPfad = My.Settings.Datapfad + "\" + ORDNER
       
        Databasefile = DataPfad + "\" + "TrackDataBase.xml"
        frmmain.SSLabel.Text = "Ordner: " + ORDNER
        My.Settings.ORDNER = ORDNER
        My.Settings.Save()
        My.Settings.Reload()
        ' Changing folders always returns to the group view, and the flag follows.
        Me.LoadData()
        ZEITGELADEN = False
    End Sub
End Class
