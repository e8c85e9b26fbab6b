' Keeps a list of GPS tracks in an XML file and shows it in the grid dg, one row per track with a
' type icon in column 0 and the stored values in columns 1 to 12. readDataBase fills the grid from
' Trackalyzer_Values.Databasefile, and SaveInDataBase writes the grid back, so every change goes
' through the grid before it is saved. readDataBase and the search button record the active filter
' in Trackalyzer_Values.FilterTyp, which SaveInDataBase checks before it overwrites the file. New
' tracks take their values from the main form, and their GPX and photo files are written to
' DataPfad. The same grid row also drives loading a track on the map, the album, the HTML export
' and the CSV export.
Imports System.Xml
''' <summary>
''' Grid columns are 0 icon, 1 ID, 2 Name, 3 Datum, 4 desc, 5 Datei, 6 Bilder, 7 Typ, 8 lat, 9 lon,
''' 10 distance, 11 speed, 12 Zeit; every Rows.Add and every Item lookup here depends on that order.
''' </summary>
Public Class frmdatabase

    Private Sub frmdatabase_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' Rebuilds the whole database file from the rows in the grid. Tracks that are hidden by a
    ''' filter are not in the grid, so they are lost, which is why a filtered list needs
    ''' confirmation first.
    ''' </summary>
    Sub SaveInDataBase()
        Try
            Dim p As XmlElement

            Dim xmlDoc As New Xml.XmlDocument
            ' Only "*" counts as unfiltered; the search sets "x", so saving a search result also
            ' asks first.
            If Trackalyzer_Values.FilterTyp <> "*" Then
                If MsgBox("Es ist ein Filter gesetzt, wenn so gespeichert wird werden NUR die gefilterten Tracks gespeichert" & vbNewLine & "soll gespeichert werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' The document has no element yet, so the declaration goes in first and the root
            ' "Tracks" follows it.
            xmlDoc.InsertBefore(xmlDoc.CreateXmlDeclaration("1.0", "windows-1252", Nothing), xmlDoc.DocumentElement)
            xmlDoc.AppendChild(xmlDoc.CreateElement("Tracks"))

            For x As Integer = 0 To dg.Rows.Count - 1
                ' A name of 0 or 1 characters drops the row. This also leaves out the grid's empty
                ' new-row line, whose cells are Nothing and have length 0.
                If Len(dg.Item(2, x).Value) > 1 Then
                    p = xmlDoc.SelectSingleNode("Tracks").AppendChild(xmlDoc.CreateElement("Track"))
                    With p
                        ' The attribute order ID, Type, lat, lon must stay as it is, because
                        ' readDataBase and the search read the attributes by position 0 to 3, not
                        ' by name.
                        .SetAttribute("ID", dg.Item(1, x).Value)
                        .SetAttribute("Type", dg.Item(7, x).Value)
                        .SetAttribute("lat", dg.Item(8, x).Value)
                        .SetAttribute("lon", dg.Item(9, x).Value)
                        .AppendChild(xmlDoc.CreateElement("Name")).InnerText = dg.Item(2, x).Value
                        .AppendChild(xmlDoc.CreateElement("Datum")).InnerText = dg.Item(3, x).Value
                        .AppendChild(xmlDoc.CreateElement("desc")).InnerText = dg.Item(4, x).Value
                        .AppendChild(xmlDoc.CreateElement("Datei")).InnerText = dg.Item(5, x).Value
                        .AppendChild(xmlDoc.CreateElement("Bilder")).InnerText = dg.Item(6, x).Value
                        .AppendChild(xmlDoc.CreateElement("distance")).InnerText = dg.Item(10, x).Value
                        .AppendChild(xmlDoc.CreateElement("speed")).InnerText = dg.Item(11, x).Value
                        .AppendChild(xmlDoc.CreateElement("Zeit")).InnerText = dg.Item(12, x).Value
                    End With
                End If
            Next
            ' The file is written only after all rows are built, so an error in any row leaves the
            ' old file unchanged.
            xmlDoc.Save(Trackalyzer_Values.Databasefile)
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' The list is loaded before the toolbar images are set, so a missing icon file fails after the
    ''' grid is already filled.
    ''' </summary>
    Private Sub frmdatabase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbTyp.Items.Add("Auto")
        cmbTyp.Items.Add("Modell")
        cmbTyp.Items.Add("Freizeit")
        cmbTyp.Items.Add("Fahrrad")
        cmbTyp.Text = "Typ"
        readDataBase("*")
        ToolStripButton4.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "schiff.ico"))
        ToolStripButton5.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "auto.ico"))
        ToolStripButton6.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "fuss.ico"))
        ToolStripButton11.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "rad.ico"))
    End Sub
    ''' <summary>
    ''' Loads the database file into the grid. Filter "*" lists every track except the one whose ID
    ''' equals IDtoDEL, and "m", "a", "f" or "r" lists only that type; IDtoDEL has an effect only
    ''' with "*". With the default "X" nothing is skipped unless a track's ID is literally "X".
    ''' </summary>
    Sub readDataBase(ByVal Filter As String, Optional ByVal IDtoDEL As String = "X")
        Try
            Dim ID, lat, lon, bilder, LFile, LName, LConv, LDate, Typ, distance, speed, zeit As String
            Dim m, a, f, r As Icon
            ' The filter is stored before loading, so SaveInDataBase knows whether the grid holds
            ' the whole file.
            Trackalyzer_Values.FilterTyp = Filter
            m = New Icon(Application.StartupPath & "\schiff.ico")
            a = New Icon(Application.StartupPath & "\auto.ico")
            f = New Icon(Application.StartupPath & "\fuss.ico")
            r = New Icon(Application.StartupPath & "\rad.ico")
            ' The grid is cleared first. If loading fails part way, it keeps only the rows added
            ' before the error.
            dg.Rows.Clear()
            ' Reloading ends any pending add, so the add controls are hidden.
            cmbADD.Visible = False
            cmdAb.Visible = False
            cmbTyp.Visible = False
            Dim xmlDoc2 As New Xml.XmlDocument()
            ' With no resolver, loading never fetches external DTDs or entities that the file
            ' might reference.
            xmlDoc2.XmlResolver = Nothing
            xmlDoc2.Load(Trackalyzer_Values.Databasefile)
            Dim xmlnsmgr As New Xml.XmlNamespaceManager(xmlDoc2.NameTable)
            xmlnsmgr.AddNamespace("xmlns:nsgpx", "http://www.topografix.com/GPX/1/0")
            For Each xmlnode As XmlNode In xmlDoc2.SelectNodes("/Tracks/Track")
                ' Attributes are read by index in the order SaveInDataBase writes them. A missing
                ' child element makes SelectSingleNode return Nothing, and the resulting error
                ' stops the whole load.
                ID = xmlnode.Attributes.Item(0).Value
                Typ = xmlnode.Attributes.Item(1).Value
                lat = xmlnode.Attributes.Item(2).Value
                lon = xmlnode.Attributes.Item(3).Value
                LName = xmlnode.SelectSingleNode("Name").InnerText
                LDate = xmlnode.SelectSingleNode("Datum").InnerText
                LFile = xmlnode.SelectSingleNode("Datei").InnerText
                LConv = xmlnode.SelectSingleNode("desc").InnerText
                bilder = xmlnode.SelectSingleNode("Bilder").InnerText
                distance = xmlnode.SelectSingleNode("distance").InnerText
                speed = xmlnode.SelectSingleNode("speed").InnerText
                zeit = xmlnode.SelectSingleNode("Zeit").InnerText
                ' A Typ other than m, a, f or r matches none of the branches, so that track is not
                ' listed and is dropped at the next save.
                If Filter = "*" And ID <> IDtoDEL Then
                    If Typ = "m" Then dg.Rows.Add(m, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "a" Then dg.Rows.Add(a, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "f" Then dg.Rows.Add(f, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "r" Then dg.Rows.Add(r, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                End If
                If Filter <> "*" Then
                    If Typ = "m" And Filter = "m" Then dg.Rows.Add(m, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "a" And Filter = "a" Then dg.Rows.Add(a, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "f" And Filter = "f" Then dg.Rows.Add(f, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "r" And Filter = "r" Then dg.Rows.Add(r, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                End If
            Next
        Catch ex As Exception
            ' The usual cause is that the database file does not exist yet, which the message
            ' explains.
            MsgBox(Err.Description & vbNewLine & vbNewLine & "Die Datei wird beim ersten speichern der Datenbank automatisch erzeugt!", MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub txtlon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlon.TextChanged

    End Sub

    Private Sub txtlat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlat.TextChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
    Private Sub dg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick
        ShowData()
    End Sub

    Private Sub dg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellEnter
        ShowData()
    End Sub

    Private Sub dg_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowLeave

    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields and shows its type icon in pb. Errors are
    ''' ignored, for example when there is no current row.
    ''' </summary>
    Private Sub ShowData()
        Try
            txtName.Text = dg.Item(2, dg.CurrentRow.Index).Value
            txtdatum.Text = dg.Item(3, dg.CurrentRow.Index).Value
            txtdesc.Text = dg.Item(4, dg.CurrentRow.Index).Value
            txtDatei.Text = dg.Item(5, dg.CurrentRow.Index).Value
            txtBild.Text = dg.Item(6, dg.CurrentRow.Index).Value
            txtlat.Text = dg.Item(8, dg.CurrentRow.Index).Value
            txtlon.Text = dg.Item(9, dg.CurrentRow.Index).Value
            txtdistance.Text = dg.Item(10, dg.CurrentRow.Index).Value
            txtspeed.Text = dg.Item(11, dg.CurrentRow.Index).Value
            txtzeit.Text = dg.Item(12, dg.CurrentRow.Index).Value
            If dg.Item(7, dg.CurrentRow.Index).Value = "a" Then pb.Load(IO.Path.Combine(Application.StartupPath, "auto.ico"))
            If dg.Item(7, dg.CurrentRow.Index).Value = "f" Then pb.Load(IO.Path.Combine(Application.StartupPath, "fuss.ico"))
            If dg.Item(7, dg.CurrentRow.Index).Value = "m" Then pb.Load(IO.Path.Combine(Application.StartupPath, "schiff.ico"))
            If dg.Item(7, dg.CurrentRow.Index).Value = "r" Then pb.Load(IO.Path.Combine(Application.StartupPath, "rad.ico"))
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prepares a new entry from the track that is open in the main form. The full list is loaded
    ''' first so the next number follows the last stored ID, and the grid is disabled so that
    ''' entering a row does not run ShowData and overwrite the fields.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        readDataBase("*")
        ' From here on, a failing line is skipped and the next one runs, so missing cells in the
        ' main form's grids leave fields unset instead of stopping.
        On Error Resume Next
        Dim nummer As String
        dg.Enabled = False
        txtName.Text = frmmain.ToolStripTextBox1.Text
        txtdesc.Text = ""
        ' Orange marks the fields the user still has to fill. The change handlers turn them white
        ' again, and cmbADD refuses to add while desc or the type are still orange.
        txtdesc.BackColor = Color.Orange
        txtlat.Text = frmmain.DG.Item(1, 0).Value
        txtlon.Text = frmmain.DG.Item(2, 0).Value
        txtdistance.Text = frmmain.dg2.Item(1, 0).Value
        txtspeed.Text = frmmain.dg2.Item(1, 4).Value
        txtzeit.Text = frmmain.dg2.Item(1, 2).Value
        ' Rows.Count - 2 is the last track row, since the last row is the new-row line. Example: a
        ' last ID of "07" gives Val 7, then 8, and Str's leading space is trimmed to "8". With an
        ' empty list the index is -1, the line fails and is skipped, and nummer stays Nothing.
        nummer = Trim(Str(Val(dg.Item(1, dg.Rows.Count - 2).Value) + 1))
        ' Pads to two digits: "8" becomes "08", and a Nothing nummer becomes "0".
        If Len(nummer) < 2 Then nummer = "0" & nummer
        txtDatei.Text = nummer & "_" & txtName.Text & ".gpx"
        txtBild.Text = ""
        txtBild.BackColor = Color.Orange
        txtdatum.Text = frmmain.DG.Item(0, 2).Value
        cmdAb.Visible = True
        cmbADD.Visible = True
        cmbTyp.Visible = True
        cmbTyp.BackColor = Color.Orange
    End Sub
    ''' <summary>
    ''' Adds the prepared entry: it writes the GPX file, copies the photo, appends the row and saves
    ''' the database.
    ''' </summary>
    Private Sub cmbADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbADD.Click
        Try
            Dim LAT, LON, ZEIT, DATE1, NUMMER, Name, desc, Datei, Bilder, Distance, SpEEd, TYP As String
            Dim s, a, f, r As Icon
            s = New Icon(Application.StartupPath & "\schiff.ico")
            a = New Icon(Application.StartupPath & "\auto.ico")
            f = New Icon(Application.StartupPath & "\fuss.ico")
            r = New Icon(Application.StartupPath & "\rad.ico")
            dg.Enabled = True
            ' The change handlers set the colours back to White, so the entry needs a description
            ' longer than five characters and a type other than "Typ".
            If txtdesc.BackColor <> Color.White Or cmbTyp.BackColor <> Color.White Then
                MsgBox("Bitte die orangenen Felder bearbeiten!")
                Exit Sub
            End If
            ' TYP stays Nothing for any other combo text, and then none of the Rows.Add lines
            ' below runs.
            If cmbTyp.Text = "Modell" Then TYP = "m"
            If cmbTyp.Text = "Auto" Then TYP = "a"
            If cmbTyp.Text = "Freizeit" Then TYP = "f"
            If cmbTyp.Text = "Fahrrad" Then TYP = "r"
            LAT = txtlat.Text
            LON = txtlon.Text
            DATE1 = txtdatum.Text
            Name = txtName.Text
            ' The ID is the numbered prefix that Teil1 takes from the file name before "_", so it
            ' matches the file's number.
            NUMMER = Teil1(txtDatei.Text, "_")
            desc = txtdesc.Text
            Bilder = txtBild.Text
            Distance = txtdistance.Text
            SpEEd = txtspeed.Text
            ZEIT = txtzeit.Text
            Datei = txtDatei.Text
            ' The track file is written before the row is added, so it exists even if a later step
            ' fails.
            frmmain.SaveMarkedTrack(DataPfad & "\" & txtDatei.Text)

            frmmain.Text = "Trackalyzer - " & DataPfad & "\" & txtDatei.Text

            ' A photo path of more than three characters is copied into DataPfad. The copy is
            ' prefixed with the current row count, which includes the new-row line: with five
            ' tracks listed the prefix is "6_".
            If Len(txtBild.Text) > 3 Then
                Dim fn2 As String
                fn2 = IO.Path.GetFileName(txtBild.Text)
                FileCopy(txtBild.Text, DataPfad & "\" & dg.Rows.Count & "_" & fn2)
                Bilder = dg.Rows.Count & "_" & fn2
            End If
            If TYP = "m" Then dg.Rows.Add(s, NUMMER, Name, DATE1, desc, Datei, Bilder, TYP, LAT, LON, Distance, SpEEd, ZEIT)

            If TYP = "a" Then dg.Rows.Add(a, NUMMER, Name, DATE1, desc, Datei, Bilder, TYP, LAT, LON, Distance, SpEEd, ZEIT)
            If TYP = "f" Then dg.Rows.Add(f, NUMMER, Name, DATE1, desc, Datei, Bilder, TYP, LAT, LON, Distance, SpEEd, ZEIT)
            If TYP = "r" Then dg.Rows.Add(r, NUMMER, Name, DATE1, desc, Datei, Bilder, TYP, LAT, LON, Distance, SpEEd, ZEIT)
            cmbTyp.Visible = False
            cmbADD.Visible = False
            cmdAb.Visible = False
            txtdesc.BackColor = Color.White
            txtBild.BackColor = Color.White
            ' The new row is in the grid now, so saving writes it together with all the other
            ' listed rows.
            SaveInDataBase()
        Catch ex As Exception
            cmbTyp.Visible = False
            cmbADD.Visible = False
            txtdesc.BackColor = Color.White
            txtBild.BackColor = Color.White
            cmdAb.Visible = False
            dg.Enabled = True
            MsgBox(Err.Description)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the selected track's GPX file in the main form and runs the same load steps that the
    ''' HTML export uses, here with CalcGPX(True).
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim b As String
        b = DataPfad & "\" & txtDatei.Text
        frmmain.ReadGPX(b)

        frmmain.CalcGPX(True)

        frmmain.AddTrackToMap()
        frmmain.ReadCords()
        frmmain.ShowHoehenDiagram(3)
    End Sub

    ''' <summary>
    ''' More than five characters is enough for the description to count as filled.
    ''' </summary>
    Private Sub txtdesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdesc.TextChanged
        If Len(txtdesc.Text) > 5 Then
            txtdesc.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' This also clears the photo marker, but cmbADD does not check it, so a photo is optional.
    ''' </summary>
    Private Sub txtBild_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBild.TextChanged
        If Len(txtBild.Text) > 5 Then
            txtBild.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Cancels a pending add. It only resets the controls; nothing was written before cmbADD.
    ''' </summary>
    Private Sub cmdAb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAb.Click

        cmdAb.Visible = False
        cmbADD.Visible = False
        dg.Enabled = True
        txtdesc.BackColor = Color.White
        txtBild.BackColor = Color.White
        cmbTyp.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the selected track's GPX file, its photo and every file in DataPfad whose name
    ''' before "+" matches the track file, then removes the row and saves. Each delete has its own
    ''' Try, so a missing file does not stop the others.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If MsgBox("Den Track unwiederruflich löschen", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Löschen") = MsgBoxResult.Yes Then
            Try
                Kill(DataPfad & "\" & dg.Item(5, dg.CurrentRow.Index).Value)
            Catch ex As Exception

            End Try
            Try
                Kill(DataPfad & "\" & dg.Item(6, dg.CurrentRow.Index).Value)
            Catch ex As Exception

            End Try
            Dim s As String
            Try
                For Each s In System.IO.Directory.GetFiles(DataPfad)
                    ' The track's photos are named "<track file without extension>+...", as the
                    ' html export finds them. An empty file name must not reach Teil1 here, because
                    ' it gives "False" for every name without "+".
                    If Len(dg.Item(5, dg.CurrentRow.Index).Value) > 0 AndAlso Teil1(System.IO.Path.GetFileName(s), "+") = Teil1(dg.Item(5, dg.CurrentRow.Index).Value, ".") Then Kill(s)
                Next
            Catch ex As Exception

            End Try
            ' The list is reloaded with "*" and without the deleted ID. The ID is read before the
            ' reload clears the grid, and the "*" filter means the next save writes all remaining
            ' tracks without asking.
            readDataBase("*", dg.Item(1, dg.CurrentRow.Index).Value)
            SaveInDataBase()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the proposed file name in step with the name, numbered like ToolStripButton1_Click.
    ''' When there is no earlier row to read, the error falls back to the prefix "00".
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            Dim nummer As String
            nummer = Trim(Str(Val(dg.Item(1, dg.Rows.Count - 2).Value) + 1))
            ' Debug.Print writes only in debug builds.
            Debug.Print("<" & nummer & ">")
            If Len(nummer) < 2 Then nummer = "0" & nummer
            If Len(nummer) < 1 Then nummer = "00" & nummer

            txtDatei.Text = nummer & "_" & txtName.Text & ".gpx"
        Catch ex As Exception
            txtDatei.Text = "00" & "_" & txtName.Text & ".gpx"
        End Try
    End Sub

    ''' <summary>
    ''' Uses the main form's open dialog, limited to .jpg files.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmmain.OFD.Filter = "JPG|*.jpg"
        frmmain.OFD.ShowDialog()
        txtBild.Text = frmmain.OFD.FileName
    End Sub

    ''' <summary>
    ''' The type buttons reload the list filtered by one letter: 4 "m", 5 "a", 6 "f", 11 "r"; button
    ''' 7 shows all tracks.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        readDataBase("m")
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        readDataBase("a")
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        readDataBase("f")
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        readDataBase("*")
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        SaveInDataBase()
    End Sub

    ''' <summary>
    ''' "Typ" is the placeholder set in Load, so only a real choice clears the orange marker.
    ''' </summary>
    Private Sub cmbTyp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTyp.SelectedIndexChanged
        If cmbTyp.Text <> "Typ" Then cmbTyp.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Lists the tracks whose name, date or description contains the search text. Name and
    ''' description are compared without regard to case, the date with it. An empty text, as from
    ''' Cancel, matches every track with a non-empty name, date or description.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim Suche As String
        Try
            Suche = InputBox("Bitet Suchbegriff eingeben" & vbNewLine & vbNewLine & "Teil des Datums, Teil des Namens oder Teil der Beschreibung")
            Dim Treffer As Boolean = False
            Dim ID, lat, lon, bilder, LFile, LName, LConv, LDate, Typ, distance, speed, zeit As String
            Dim m, a, f, r As Icon
            ' "x" is not "*", so saving this partial list asks for confirmation.
            Trackalyzer_Values.FilterTyp = "x"
            m = New Icon(Application.StartupPath & "\schiff.ico")
            a = New Icon(Application.StartupPath & "\auto.ico")
            f = New Icon(Application.StartupPath & "\fuss.ico")
            r = New Icon(Application.StartupPath & "\rad.ico")
            dg.Rows.Clear()
            cmbADD.Visible = False
            cmdAb.Visible = False
            cmbTyp.Visible = False
            Dim xmlDoc2 As New Xml.XmlDocument()
            xmlDoc2.XmlResolver = Nothing
            xmlDoc2.Load(Trackalyzer_Values.Databasefile)
            Dim xmlnsmgr As New Xml.XmlNamespaceManager(xmlDoc2.NameTable)
            xmlnsmgr.AddNamespace("xmlns:nsgpx", "http://www.topografix.com/GPX/1/0")


            For Each xmlnode As XmlNode In xmlDoc2.SelectNodes("/Tracks/Track")
                ID = xmlnode.Attributes.Item(0).Value
                Typ = xmlnode.Attributes.Item(1).Value
                lat = xmlnode.Attributes.Item(2).Value
                lon = xmlnode.Attributes.Item(3).Value
                LName = xmlnode.SelectSingleNode("Name").InnerText
                LDate = xmlnode.SelectSingleNode("Datum").InnerText
                LFile = xmlnode.SelectSingleNode("Datei").InnerText
                LConv = xmlnode.SelectSingleNode("desc").InnerText
                bilder = xmlnode.SelectSingleNode("Bilder").InnerText
                distance = xmlnode.SelectSingleNode("distance").InnerText
                speed = xmlnode.SelectSingleNode("speed").InnerText
                zeit = xmlnode.SelectSingleNode("Zeit").InnerText
                ' Treffer is reset for each track, because a match on an earlier track must not
                ' carry over.
                Treffer = False
                If InStr(LCase(LName), LCase(Suche)) > 0 Then Treffer = True
                If InStr(LDate, Suche) > 0 Then Treffer = True
                If InStr(LCase(LConv), LCase(Suche)) > 0 Then Treffer = True

                If Treffer = True Then
                    If Typ = "m" Then dg.Rows.Add(m, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "a" Then dg.Rows.Add(a, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "f" Then dg.Rows.Add(f, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                    If Typ = "r" Then dg.Rows.Add(r, ID, LName, LDate, LConv, LFile, bilder, Typ, lat, lon, distance, speed, zeit)
                End If
            Next

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the selected track's file to the main form's CreateBack and shows the track name in
    ''' txtref.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        frmmain.CreateBack(DataPfad & "\" & dg.Item(5, dg.CurrentRow.Index).Value)
        frmmain.txtref.Text = "   REF:" & dg.Item(2, dg.CurrentRow.Index).Value

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        readDataBase("r")
    End Sub

    ''' <summary>
    ''' Opens the album for the selected track, filtered by its file name with ".gpx". The filter
    ''' box is locked after loading, and this form closes.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        frmalbum.Show()
        frmalbum.cmbfilter.Text = Teil1(dg.Item(5, dg.CurrentRow.Index).Value, ".") & ".gpx"
        frmalbum.LoadData(frmalbum.cmbfilter.Text)
        frmalbum.cmbfilter.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes an HTML table for the track in txtDatei, one row per matching photo. Each row shows
    ''' the photo, copied as BILD_n.jpg, next to a 400x400 map picture saved as MAP_n.jpg, and the
    ''' map picture links to Google Maps at the photo's coordinates. This form is hidden and the
    ''' main form kept on top while its map is captured.
    ''' </summary>
    Private Sub HtmlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlToolStripMenuItem.Click
        Dim Zaehler As Integer
        Try
            Dim Pfad As String = "D:\test"
            Dim gpxfile As String = DataPfad & "\" & txtDatei.Text
            Me.Visible = False
            frmmain.TopMost = True

            ' The track is loaded into the main form first, so its map shows the route before the
            ' pictures are taken.
            frmmain.ReadGPX(gpxfile)
            frmmain.CalcGPX(False)
            frmmain.AddTrackToMap()
            frmmain.ReadCords()
            frmmain.ShowHoehenDiagram(3)
            '############JPG mit passendem Namen suchen###############
            Dim s As String
            Dim latlon As String
            Dim Lat, Lon, mUrl As String
            frmmain.FOD.Description = "Ordner auswählen in dem die HTML Datei gespeichert werden soll"
            Pfad = ""
            If frmmain.FOD.ShowDialog() = Windows.Forms.DialogResult.OK Then Pfad = frmmain.FOD.SelectedPath
            ' An empty path means the folder dialog was cancelled. Visibility and TopMost are
            ' restored here because the main form was raised above this dialog.
            If Pfad = "" Then
                Me.Visible = True
                frmmain.TopMost = False
                Exit Sub
            End If
            ' File number 1 stays open until the loop ends. Both the normal path and the Catch
            ' close it.
            FileOpen(1, Pfad & "\" & Teil1(txtDatei.Text, ".") & ".html", OpenMode.Output)
            Print(1, "<table cellspacing=8 cellpadding=8>" & vbCrLf)
            For Each s In System.IO.Directory.GetFiles(DataPfad)
                If LCase(System.IO.Path.GetExtension(s)) = ".jpg" Then
                    ' A photo belongs to the track when its name before "+" equals the track file
                    ' name before ".".
                    If Teil1(System.IO.Path.GetFileName(s), "+") = Teil1(txtDatei.Text, ".") Then
                        Lat = Replace(Teil1((Teil2(Teil1(System.IO.Path.GetFileName(s), "."), "#")), "_"), "!", ".")
                        Lon = Replace(Teil2((Teil2(Teil1(System.IO.Path.GetFileName(s), "."), "#")), "_"), "!", ".")
                        Print(1, "<tr><td colspan=2>")
                        Print(1, "</br></br><font face='arial' >" & Teil2((Teil1(System.IO.Path.GetFileName(s), "#")), "+") & "</font>")
                        Print(1, "</td></tr>" & vbCrLf)
                        Print(1, "<tr><td>" & vbCrLf)
                        ' Zaehler numbers the copied photo and the map picture alike, so BILD_n
                        ' and MAP_n belong to the same row.
                        Zaehler += 1

                        FileCopy(s, Pfad & "\BILD_" & Zaehler & ".jpg")
                        Print(1, "<a href='BILD_" & Zaehler & ".jpg'>  <img src='BILD_" & Zaehler & ".jpg'" & " heigh=400 width=400></a>" & vbCrLf)
                        Print(1, "</td><td>" & vbCrLf)
                        ' This reads the coordinates again from the full path, after the "#".
                        latlon = Teil1(Teil2(s, "#"), ".")
                        Dim GP As GMap.NET.PointLatLng
                        GP.Lat = Val(Replace(Teil1(latlon, "_"), "!", "."))
                        GP.Lng = Val(Replace(Teil2(latlon, "_"), "!", "."))
                        frmmain.GMap1.Position = GP
                        frmmain.GMap1.Zoom = 16
                        ' Lets the form process pending messages so the map can redraw at the new
                        ' position before it is captured.
                        For x = 1 To 900000
                            Application.DoEvents()
                        Next
                        mUrl = "https://www.google.de/maps/@" & Lat & "," & Lon & ",325m/data=!3m1!1e3"

                        frmmain.GMap1.Width = 400
                        frmmain.GMap1.Height = 400
                        ' The capture is saved in the chosen folder beside the HTML file, which
                        ' refers to it by a relative name.
                        frmmain.GMap1.ToImage.Save(IO.Path.Combine(Pfad, "MAP_" & Zaehler & ".jpg"), Imaging.ImageFormat.Jpeg)


                        Print(1, "<a href='" & mUrl & "' target='new'><img src='MAP_" & Zaehler & ".jpg'></a>" & vbCrLf)

                        Print(1, "</td></tr>" & vbCrLf)

                    End If
                End If
            Next
            Print(1, "</table>")
            FileClose(1)
            Me.Visible = True
            frmmain.TopMost = False
            If MsgBox("Export beendet Soll die Datei mit dem Standardprogram für HTML Dateien geöffnet werden ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' explorer.exe opens the HTML file with the program registered for it; the quotes
                ' keep paths with spaces intact.
                Dim psi As New ProcessStartInfo("explorer.exe", """" & Pfad & "\" & Teil1(txtDatei.Text, ".") & ".html""")
                psi.WindowStyle = ProcessWindowStyle.Minimized
                Process.Start(psi)
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            FileClose(1)
            Me.Visible = True
            frmmain.TopMost = False
        End Try

    End Sub

    Private Sub CSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVToolStripMenuItem.Click
        frmmain.SFD.Filter = "CSV Datei|*.csv"
        If frmmain.SFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Very short names are rejected; fewer than three characters cannot be a path with a name.
        If Len(frmmain.SFD.FileName) < 3 Then Exit Sub
        SaveListCSV(frmmain.SFD.FileName)
    End Sub

    ''' <summary>
    ''' Writes the listed tracks, columns 1 to 12 with their headers, ";"-separated like SaveCSV.
    ''' </summary>
    Sub SaveListCSV(ByVal FName As String)
        ' str starts as Nothing, which & treats as an empty string, so the header needs no reset.
        Dim str As String
        Try
            FileOpen(1, FName, OpenMode.Output)
            ' Column 0, the icon, is left out of both the header and the rows.
            For c As Integer = 1 To 12
                str = str & dg.Columns(c).HeaderText & ";"
            Next
            Print(1, str & vbCrLf)
            ' The last grid row is the empty new-row line.
            For i As Integer = 0 To dg.Rows.Count - 2
                str = ""
                For c As Integer = 1 To 12
                    ' Every value ends with ";", so each line also ends with a separator. Values
                    ' that contain ";" are written unquoted.
                    str = str & dg.Item(c, i).Value & ";"
                Next
                Print(1, str & vbCrLf)
            Next
            FileClose(1)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            ' Closes file number 1 if it was opened before the error.
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Mono's image cells paint Image values only, so the type icons are shown as bitmaps.
    ''' </summary>
    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        ' Only the displayed value is replaced. The cell keeps its Icon, which the saving code
        ' never reads, since column 0 is not stored.
        If TypeOf e.Value Is Icon Then e.Value = CType(e.Value, Icon).ToBitmap()
    End Sub
End Class
