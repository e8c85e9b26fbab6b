' Shows an album of geotagged JPG photos stored in DataPfad, lists them in the grid DG, displays
' the selected picture and puts markers on frmmain's map through the TOP_POI overlay. A photo's
' group, description and coordinates live only in its file name, in the form
' "00_Group+Description#lat_lng.jpg" with '!' in place of decimal points, so adding, editing and
' deleting photos means copying, renaming and deleting files. Group names come from Gruppen.txt in
' the startup folder; the filter combo offers each .gpx file and each group, and choosing an entry
' reloads the grid through LoadData. VB file numbers 1 and 2 are reused everywhere, so each
' handler closes its files before another one opens them.
Imports System.IO
Imports GMap.NET.WindowsForms
Public Class frmalbum


    ''' <summary>
    ''' Fills the filter combo in a fixed order: the general group, each .gpx file in DataPfad,
    ''' "00_&lt;group&gt;.gpx" for each line of Gruppen.txt, then "*". Any exception in here only
    ''' shows a message pointing at the settings and the data path.
    ''' </summary>
    Private Sub frmalbum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cmbfilter.Items.Add("00_Allgemein.gpx")
            GBadd.Visible = False
            GB2.Visible = False
            cmbEDITGruppe.Items.Clear()
            cmbGRUPPE.Items.Clear()

            Dim dname As String
            ' The extension is lowered first, so ".GPX" is listed as well.
            For Each dname In Directory.GetFiles(DataPfad)
                If LCase(Path.GetExtension(dname)) = ".gpx" Then
                    cmbfilter.Items.Add(Path.GetFileName(dname))
                End If

            Next

            ' On the very first run Gruppen.txt is only created further down, so the filter list
            ' gets no group entries until the form is loaded again.
            If Dir(Application.StartupPath & "\Gruppen.txt", vbNormal) <> "" Then

                FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
                While Not EOF(1)
                    cmbfilter.Items.Add("00_" & LineInput(1) & ".gpx")
                End While
                FileClose(1)
            End If

            cmbfilter.Items.Add("*")
            cmbfilter.Text = "*"

            LoadData("*")
            ' A missing Gruppen.txt is created with the two default groups "Allgemein" and
            ' "Privat".
            If Dir(Application.StartupPath & "\Gruppen.txt", vbNormal) = "" Then
                FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Output)
                Print(1, "Allgemein" & vbCrLf)
                Print(1, "Privat" & vbCrLf)
                FileClose(1)
            End If
            ' The groups are then read like any saved file.
            FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
            Dim X As String
            While Not EOF(1)
                X = LineInput(1)
                cmbGRUPPE.Items.Add(X)
                ' The edit combo gets the "00_" prefix because LoadData fills grid column 0 with
                ' the full prefix, for example "00_Privat".
                cmbEDITGruppe.Items.Add("00_" & X)
            End While
            FileClose(1)
            cmbGRUPPE.Text = "Allgemein"

        Catch ex As Exception
            MsgBox(Err.Description & vbCrLf & vbCrLf & "Bitte überprüfen Sie die Systemeinstellungen und den DXatenpfad")
        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds DG with one row for each .jpg whose name contains '#'; other JPGs are ignored. The
    ''' columns are 0 group, 1 file name, 2 lat, 3 lng and 4 comment. Example:
    ''' "00_Privat+Bank#47!51_8!25.jpg" gives group "00_Privat", comment "Bank", lat "47.51" and lng
    ''' "8.25". Filter "*" keeps every row; any other filter must match the group before its first
    ''' '.', so "00_Privat.gpx" keeps only "00_Privat" rows.
    ''' </summary>
    Sub LoadData(ByVal Filter As String)

        DG.Rows.Clear()
        Dim dname As String
        For Each dname In Directory.GetFiles(DataPfad)
            If LCase(Path.GetExtension(dname)) = ".jpg" Then
                Dim f1 As String = Path.GetFileName(dname)
                If InStr(f1, "#") > 0 Then
                    Dim f2 As String = Teil1(f1, "#")
                    Dim comment As String
                    If InStr(f2, "+") > 0 Then
                        comment = Teil2(f2, "+")
                        f2 = Teil1(f2, "+")
                        Debug.Print(comment)
                    Else
                        ' Without a '+' the comment equals the group, and Button2 relies on this
                        ' to decide whether to write a '+' part.
                        comment = f2
                    End If

                    ' Decimal points are stored as '!', so the first '.' after '#' is the one
                    ' before the extension.
                    Dim f3 As String = Teil1(Teil2(f1, "#"), ".")
                    Dim lat As String = Replace(Teil1(f3, "_"), "!", ".")
                    Dim LNG As String = Replace(Teil2(f3, "_"), "!", ".")
                    If Filter = "*" Then
                        DG.Rows.Add(f2, f1, lat, LNG, comment)
                    End If
                    If Filter <> "*" Then
                        If Teil1(Filter, ".") = f2 Then
                            DG.Rows.Add(f2, f1, lat, LNG, comment)
                        End If
                    End If
                End If

            End If
        Next


    End Sub

    Private Sub DG_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellContentClick
        ShowPic()
    End Sub
    Private Sub DG_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellEnter
        ShowPic()

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets a call on an empty grid, or one without a current row, end quietly
    ''' instead of throwing.
    ''' </summary>
    Sub ShowPic()

        On Error Resume Next
        ' Set once per picture: a click on the name also enters the cell, and setting the location
        ' again while Mono loads it cancels the load.
        If PictureBox1.ImageLocation <> DataPfad & "\" & DG.Item(1, DG.CurrentRow.Index).Value Then PictureBox1.ImageLocation = DataPfad & "\" & DG.Item(1, DG.CurrentRow.Index).Value
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        TOP_POI.Markers.Clear()

        Dim P As New GMap.NET.PointLatLng
        ' Commas become dots because Val only reads '.' as the decimal separator.
        P.Lat = Val(Replace(DG.Item(2, DG.CurrentRow.Index).Value, ",", "."))
        P.Lng = Val(Replace(DG.Item(3, DG.CurrentRow.Index).Value, ",", "."))
        Debug.Print(Val(DG.Item(2, DG.CurrentRow.Index).Value))
        ' The map is moved, and the blue marker set, only when MoveMap is on; the overlay is
        ' cleared in every case.
        If Trackalyzer_Values.MoveMap = True Then

            frmmain.GMap1.Position = P

            frmmain.GMap1.Zoom = 15
            frmmain.GMap1.Refresh()
            Dim TOP_Marker As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(P, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.blue_dot)
            TOP_POI.Markers.Add(TOP_Marker)
        End If


    End Sub

    ''' <summary>
    ''' For a "00_" group, every "00_" row in the grid gets a purple marker. The map is centred on
    ''' each row in turn, so it ends on the last one. Otherwise the grid row names a track, whose
    ''' .gpx in DataPfad is read and passed through frmmain's track steps in this order.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmmain.CleanAll()
        If Teil1(DG.Item(0, DG.CurrentRow.Index).Value, "_") = "00" Then
            For I = 0 To DG.Rows.Count - 1
                If Teil1(DG.Item(0, I).Value, "_") = "00" Then

                    Dim P As GMap.NET.PointLatLng
                    P.Lat = Val(DG.Item(2, I).Value)
                    P.Lng = Val(DG.Item(3, I).Value)
                    frmmain.GMap1.Position = P
                    frmmain.GMap1.Zoom = 10
                    Dim Text As String
                    ' The tooltip rebuilds a file name from the row, always with a '+' part.
                    Text = DG.Item(0, I).Value & "+" & DG.Item(4, I).Value & "#" & Replace(DG.Item(2, I).Value, ".", "!") & "_" & Replace(DG.Item(3, I).Value, ".", "!") & ".jpg"
                    Dim TOP_Marker As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(P, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.purple_small)
                    TOP_Marker.ToolTipMode = MarkerTooltipMode.OnMouseOver

                    TOP_Marker.ToolTipText = "Bild:" & Text
                    TOP_POI.Markers.Add(TOP_Marker)
                End If

            Next
        Else
            Dim GPX As String = DataPfad & "\" & DG.Item(0, DG.CurrentRow.Index).Value & ".gpx"
            frmmain.ReadGPX(GPX)
            frmmain.CalcGPX(True)
            frmmain.AddTrackToMap()
            frmmain.ReadCords()
            frmmain.ShowHoehenDiagram(3)
        End If

    End Sub

    ''' <summary>
    ''' Shows only the current photo, with the cam.png icon from the startup folder, at zoom 18.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmmain.CleanAll()
        Dim P As GMap.NET.PointLatLng
        P.Lat = Val(DG.Item(2, DG.CurrentRow.Index).Value)
        P.Lng = Val(DG.Item(3, DG.CurrentRow.Index).Value)
        frmmain.GMap1.Position = P
        frmmain.GMap1.Zoom = 18

        'KOMENTAR
        Dim Text As String
        ' The group differs from the comment only when the name had a '+' part, so the tooltip
        ' name keeps the form of the original file, for example "00_Privat+Bank#47!51_8!25.jpg"
        ' against "00_Privat#47!51_8!25.jpg".
        If DG.Item(0, DG.CurrentRow.Index).Value <> DG.Item(4, DG.CurrentRow.Index).Value Then
            Text = DG.Item(0, DG.CurrentRow.Index).Value & "+" & DG.Item(4, DG.CurrentRow.Index).Value & "#" & Replace(DG.Item(2, DG.CurrentRow.Index).Value, ".", "!") & "_" & Replace(DG.Item(3, DG.CurrentRow.Index).Value, ".", "!") & ".jpg"
        Else
            Text = DG.Item(0, DG.CurrentRow.Index).Value & "#" & Replace(DG.Item(2, DG.CurrentRow.Index).Value, ".", "!") & "_" & Replace(DG.Item(3, DG.CurrentRow.Index).Value, ".", "!") & ".jpg"
        End If


        Dim TOP_Marker As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(P, Image.FromFile(IO.Path.Combine(Application.StartupPath, "cam.png")))

        TOP_Marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
        TOP_Marker.ToolTipText = "Bild:" & Text
        TOP_POI.Markers.Add(TOP_Marker)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub cmbfilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbfilter.SelectedIndexChanged
        LoadData(cmbfilter.Text)
    End Sub

    ''' <summary>
    ''' The grid keeps its width; the picture box takes the remaining width minus 45 px and the edit
    ''' box follows its width.
    ''' </summary>
    Private Sub frmalbum_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        DG.Height = Me.Height - 100
        PictureBox1.Height = Me.Height - 140
        PictureBox1.Width = Me.Width - DG.Width - 45
        GB2.Width = PictureBox1.Width
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' At the first row the index -1 throws, and the empty Catch turns that into no action.
            ' A successful move fires CellEnter and with it ShowPic.
            DG.CurrentCell = DG.Item(0, DG.CurrentRow.Index - 1)
        Catch

        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            Debug.Print(DG.CurrentRow.Index)
            ' Past the last row the same empty Catch turns the button into no action.
            DG.CurrentCell = DG.Item(0, DG.CurrentRow.Index + 1)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Loads a JPG chosen in frmmain's file dialog, reads its EXIF GPS position and opens GBadd so
    ''' Button5 can copy it into the album. A file name shorter than 3 characters, such as the empty
    ''' name left by Cancel, ends the handler.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            Dim GR As String = "Allgemein"

            frmmain.OFD.Filter = "Photo Datei|*.jpg"
            frmmain.OFD.ShowDialog()
            Dim Datei As String = frmmain.OFD.FileName
            If Len(Datei) < 3 Then
                Exit Sub
            End If

            Dim PICTURE_in_image As Image = Image.FromFile(Datei)
            PictureBox1.Image = PICTURE_in_image


            GR = cmbGRUPPE.Text

            Dim propItemLatRef As System.Drawing.Imaging.PropertyItem
            Dim propItemLat As System.Drawing.Imaging.PropertyItem
            Dim propItemLongRef As System.Drawing.Imaging.PropertyItem
            Dim propItemLong As System.Drawing.Imaging.PropertyItem
            Dim latitude As Double
            Dim longitude As Double
            ' EXIF GPS tags 1 to 4 are latitude ref, latitude, longitude ref and longitude. A
            ' missing tag throws, which ends in the "no geodata" message.
            ' Mono's libgdiplus hands the values over in the photo's byte order ("MM" is big-endian),
            ' GDI+ on Windows in the machine's.
            Dim Kopf As String = System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(Datei))
            ' "Exif" plus two zero bytes is 6 characters and InStr is 1-based, so Mid reads the
            ' first two characters after that marker, where the byte order mark of the EXIF data
            ' starts. MM can only be true under Mono.
            Dim MM As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Mid(Kopf, InStr(Kopf, "Exif" & Chr(0) & Chr(0)) + 6, 2) = "MM"
            propItemLatRef = PICTURE_in_image.GetPropertyItem(1)
            propItemLat = PICTURE_in_image.GetPropertyItem(2)
            latitude = Val(ExifGpsToFloat(propItemLatRef, propItemLat, MM))
            propItemLongRef = PICTURE_in_image.GetPropertyItem(3)
            propItemLong = PICTURE_in_image.GetPropertyItem(4)
            longitude = Val(ExifGpsToFloat(propItemLongRef, propItemLong, MM))

            ' Str always writes '.', and both separators become '!', so 47.51 is stored as
            ' "47!51", which fits the file name scheme.
            Dim LNG As String = Replace(Replace(Trim(Str(longitude)), ",", "!"), ".", "!")
            Dim LAT As String = Replace(Replace(Trim(Str(latitude)), ",", "!"), ".", "!")
            ' A longitude of exactly 0 leaves the previous text fields as they were, and the map
            ' is then centred on those older values.
            If longitude <> 0 Then
                txtlat.Text = LAT
                txtLNG.Text = LNG
                txtdatei.Text = Datei
            End If


            GBadd.Visible = True
            Dim P As GMap.NET.PointLatLng
            P.Lat = Val(Replace(txtlat.Text, "!", "."))
            P.Lng = Val(Replace(txtLNG.Text, "!", "."))
            frmmain.GMap1.Position = P
            frmmain.GMap1.Zoom = 18
        Catch ex As Exception
            MsgBox("Es wurden keine Geodaten in den EXIF-Informationen gefunden" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try


    End Sub
    ''' <summary>
    ''' The value holds three rationals (degrees, minutes, seconds), each made of two UInt32 values.
    ''' Example: 47/1, 30/1, 36/1 gives 47 + 0.5 + 0.01 = 47.51. A zero denominator gives Infinity
    ''' or NaN rather than an exception. With MM the values come big-endian and are turned first.
    ''' </summary>
    Private Function ExifGpsToFloat(ByVal propItemRef As System.Drawing.Imaging.PropertyItem, ByVal propItem As System.Drawing.Imaging.PropertyItem, ByVal MM As Boolean) As Single
        Dim numerator As UInt32
        Dim denominator As UInt32
        If MM Then
            ' Each of the six 4-byte fields at offsets 0, 4, ..., 20 is reversed in place before
            ' BitConverter reads them.
            For k As Integer = 0 To 20 Step 4
                Array.Reverse(propItem.Value, k, 4)
            Next
        End If
        numerator = System.BitConverter.ToUInt32(propItem.Value, 0)
        denominator = System.BitConverter.ToUInt32(propItem.Value, 4)
        Dim degreesSingle As Single = CType(numerator, Single) / CType(denominator, Single)
        numerator = System.BitConverter.ToUInt32(propItem.Value, 8)
        denominator = System.BitConverter.ToUInt32(propItem.Value, 12)
        Dim minutesSingle As Single = CType(numerator, Single) / CType(denominator, Single)
        numerator = System.BitConverter.ToUInt32(propItem.Value, 16)
        denominator = System.BitConverter.ToUInt32(propItem.Value, 20)
        Dim secondsSingle As Single = CType(numerator, Single) / CType(denominator, Single)
        Dim result As Single = degreesSingle + (minutesSingle / 60) + (secondsSingle / 3600)
        ' Only the first byte of the reference tag is checked: "S" or "W" negates the result, so
        ' 47.51 with "S" becomes -47.51.
        Dim gpsRef As String = System.Text.Encoding.ASCII.GetString(New Byte() {propItemRef.Value(0)})
        If gpsRef = "S" OrElse gpsRef = "W" Then
            result = -result
        End If
        Return result
    End Function
    ''' <summary>
    ''' Only photos whose file name starts with "00_" can be deleted, because any other group names
    ''' a track .gpx.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click


        If Mid(DG.Item(1, DG.CurrentRow.Index).Value, 1, 3) <> "00_" Then
            MsgBox("Das Bild gehört zu einem Track und kann nicht gelöscht werden")

            Exit Sub
        Else
            If MsgBox("Soll das Bild wirklich gelöscht werden?", vbQuestion + vbYesNo) = vbYes Then
                ' The displayed image is released and cleared before the file is deleted.
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing

                Kill(DataPfad & "\" & DG.Item(1, DG.CurrentRow.Index).Value)
                ' Reloading with the current filter drops the deleted row from the grid.
                LoadData(cmbfilter.Text)


            End If


        End If

    End Sub


    ''' <summary>
    ''' The new name is built as "00_&lt;group&gt;+&lt;description&gt;#&lt;lat&gt;_&lt;lng&gt;.jpg"
    ''' from the fields filled by ToolStripButton1. Example: group "Privat", description "Bank" and
    ''' coordinates "47!51" and "8!25" give "00_Privat+Bank#47!51_8!25.jpg". Afterwards the grid
    ''' shows only that group.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        txtdesc.Text = Sonderzeichen(txtdesc.Text)
        FileCopy(txtdatei.Text, DataPfad & "\" & "00_" & cmbGRUPPE.Text & "+" & CleanUTF(txtdesc.Text) & "#" & txtlat.Text & "_" & txtLNG.Text & ".jpg")
        LoadData("00_" & cmbGRUPPE.Text & ".gpx")
        GBadd.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GBadd.Visible = False
    End Sub

    ''' <summary>
    ''' Appends the new group to Gruppen.txt and reloads only cmbGRUPPE; the filter and edit combos
    ''' show the group only after the form is loaded again.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Gruppe As String = CleanUTF(InputBox("Neuen Gruppennamen angeben"))
        ' Cancel gives an empty name, which adds no group.
        If Gruppe = "" Then Exit Sub
        FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Append)
        Print(1, Gruppe & vbCrLf)
        FileClose(1)
        cmbGRUPPE.Items.Clear()
        FileOpen(1, Application.StartupPath & "\Gruppen.txt", OpenMode.Input)
        While Not EOF(1)
            cmbGRUPPE.Items.Add(LineInput(1))
        End While
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Opens the edit box for the current row. For a track photo the group is locked, because that
    ''' group names the .gpx file that refers to the photo's file name. txtnewname gets everything
    ''' after '#', that is the coordinates and the extension.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Mid(DG.Item(1, DG.CurrentRow.Index).Value, 1, 3) <> "00_" Then
            cmbEDITGruppe.Enabled = False
        Else
            cmbEDITGruppe.Enabled = True
        End If
        cmbEDITGruppe.Text = DG.Item(0, DG.CurrentRow.Index).Value
        txtEDITkomentar.Text = DG.Item(4, DG.CurrentRow.Index).Value
        txtnewname.Text = Teil2(DG.Item(1, DG.CurrentRow.Index).Value, "#")
        txtoldname.Text = DG.Item(1, DG.CurrentRow.Index).Value
        GB2.Visible = True


    End Sub

    ''' <summary>
    ''' The label is repainted at once so its text shows before the blocking file work. The photo is
    ''' copied to its new name, track references are updated, and only then is the old file deleted.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Label8.Text = "Speichere Änderungen, bitte warten....."
        Label8.Refresh()
        GB2.Visible = False
        ' The new name always gets a '+' part, even when the comment is empty.
        Dim temp As String = cmbEDITGruppe.Text & "+" & CleanUTF(txtEDITkomentar.Text) & "#" & txtnewname.Text
        PictureBox1.Image = Nothing
        FileCopy(DataPfad & "\" & txtoldname.Text, DataPfad & "\" & temp)
        If cmbEDITGruppe.Enabled = False Then
            Debug.Print(DataPfad & "\" & cmbEDITGruppe.Text & ".gpx")
            FileOpen(1, DataPfad & "\" & cmbEDITGruppe.Text & ".gpx", OpenMode.Input)
            ' The track file is rewritten to temp.gpx in the startup folder and then copied back
            ' over the original.
            FileOpen(2, Application.StartupPath & "\temp.gpx", OpenMode.Output)
            Dim T As String
            While Not EOF(1)
                ' LineInput drops the line ending, so it is added again; every occurrence of the
                ' old file name on a line is replaced.
                T = Replace(LineInput(1), txtoldname.Text, temp) & vbCrLf
                Debug.Print(T)
                Print(2, T)

            End While
            FileClose(1)
            FileClose(2)
            FileCopy(Application.StartupPath & "\temp.gpx", DataPfad & "\" & cmbEDITGruppe.Text & ".gpx")
        End If

        Try
            ' If the old file can't be deleted, a message is shown and the data folder is opened
            ' in Explorer; the copy under the new name stays.
            Kill(DataPfad & "\" & txtoldname.Text)
        Catch ex As Exception

            MsgBox("Die Originaldatei kann nicht gelöscht werden" & vbCrLf & "Beenden Sie das Program und löschen Sie die Datei manuel")
            Shell("explorer.exe """ & DataPfad & """", AppWinStyle.MaximizedFocus)

        End Try

        LoadData(cmbfilter.Text)
        Label8.Text = "Änderungen gespeichert"
        Label8.Refresh()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        GB2.Visible = False
    End Sub

End Class
