' Lists the tracks stored in the database XML file in a grid and lets the user pick one as a
' reference for the main form. On load, each /Tracks/Track element becomes a row with an icon
' chosen by its mode attribute, its name and its file name. Loading passes the selected file's
' full path to frmmain.CreateBack and shows the track name in frmmain.txtref. At paint time, the
' cell formatting handler turns the stored icons into bitmaps.
Imports System.Xml
Public Class frmAddRef

    Private Sub frmAddRef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The icons come from the application's startup folder, and a missing file jumps to
            ' the catch before the grid is cleared.
            Dim schiffbildIco As System.Drawing.Icon = New System.Drawing.Icon(Application.StartupPath & "\schiff.ico")
            Dim carbildIco As System.Drawing.Icon = New System.Drawing.Icon(Application.StartupPath & "\auto.ico")
            Dim fussbildIco As System.Drawing.Icon = New System.Drawing.Icon(Application.StartupPath & "\fuss.ico")

            dg.Rows.Clear()

            Dim xml As New XmlDocument
            xml.Load(Trackalyzer_Values.Databasefile)
            Dim nsmgr2 As New XmlNamespaceManager(xml.NameTable)
            nsmgr2.AddNamespace("xmlns:nsgpx", "http://www.topografix.com/GPX/1/0")

            Dim ID As String
            Dim lat As String
            Dim dist As String
            Dim speed As String
            Dim lon As String
            For Each node As XmlNode In xml.SelectNodes("/Tracks/Track")
                ' Attributes are read by position, so the file must keep them in this order:
                ' identifier, mode, latitude, longitude.
                ID = node.Attributes.Item(0).Value
                Dim modus As String = node.Attributes.Item(1).Value
                lat = node.Attributes.Item(2).Value
                lon = node.Attributes.Item(3).Value
                ' If a child element is missing, SelectSingleNode returns Nothing and InnerText
                ' throws, which ends the loop while keeping rows already added.
                Dim strname As String = node.SelectSingleNode("Name").InnerText
                Dim strdat As String = node.SelectSingleNode("Datum").InnerText
                Dim strdatei As String = node.SelectSingleNode("Datei").InnerText
                Dim strdesc As String = node.SelectSingleNode("desc").InnerText
                Dim strbilder As String = node.SelectSingleNode("Bilder").InnerText
                dist = node.SelectSingleNode("distance").InnerText
                speed = node.SelectSingleNode("speed").InnerText
                Dim strzeit As String = node.SelectSingleNode("Zeit").InnerText
                ' Mode "m" uses schiff.ico, "a" uses auto.ico and "f" uses fuss.ico, and any other
                ' value adds no row; columns 1 and 2 hold the name and file that cmdLaden reads.
                If modus = "m" Then
                    dg.Rows.Add(schiffbildIco, strname, strdatei)
                End If
                If modus = "a" Then
                    dg.Rows.Add(carbildIco, strname, strdatei)
                End If
                If modus = "f" Then
                    dg.Rows.Add(fussbildIco, strname, strdatei)
                End If

            Next

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try

    End Sub

    Private Sub cmdLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLaden.Click
        ' This needs a current row, because CurrentRow is Nothing when the grid is empty.
        frmmain.CreateBack(Trackalyzer_Values.DataPfad & "\" & (dg.Item(2, dg.CurrentRow.Index)).Value)
        frmmain.txtref.Text = "   REF:" & (dg.Item(1, dg.CurrentRow.Index)).Value
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mono's image cells paint Image values only, so the type icons are shown as bitmaps.
    ''' </summary>
    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        ' Only the formatted display value changes, so the cell keeps its Icon and a new bitmap is
        ' made on each formatting pass.
        If TypeOf e.Value Is Icon Then e.Value = CType(e.Value, Icon).ToBitmap()
    End Sub
End Class
