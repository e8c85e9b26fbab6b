' Prepares the main form at startup: lays out the split panels, sets up the map's proxy, provider
' and overlays, reads a licence file, and picks the data folder and sub-folder from saved
' settings. The Load handler sets the order: Defs, ReadLizenz, ReadCFG, Initial_Map, then folder
' setup, so Initial_Map runs after ReadCFG and reads proxy, map type and home position from ss.
' DataPfad, ORDNER and Databasefile are shared form state, and both the Load handler and SetOrdner
' build them as My.Settings.Datapfad plus "\" plus the folder name. The folder menu items created
' at load reach SetOrdner through Ordner_Click.
Imports System.Data.Common
Imports GMap.NET.MapProviders


Partial Public Class frmmain
    Inherits System.Windows.Forms.Form

#Region "Generell"
    Private Sub Defs()
        SplitContainer1.SplitterDistance = 150
        SplitContainer2.SplitterDistance = 400

    End Sub
    ''' <summary>
    ''' Sizes the controls by hand from the panel sizes. DG fills Panel1 except a 100-pixel strip at
    ''' the bottom, and dg2 sits in that strip. For example, a Panel1 height of 500 gives DG a
    ''' height of 400 and puts dg2 from 400 to 470.
    ''' </summary>
    Private Sub Resize_Grid()

        DG.Width = SplitContainer1.Panel1.Width
        DG.Height = SplitContainer1.Panel1.Height - 100

        GMap1.Width = SplitContainer2.Panel1.Width
        GMap1.Height = SplitContainer2.Panel1.Height

        GR1.Width = SplitContainer2.Panel2.Width
        GR1.Height = SplitContainer2.Panel2.Height
        dg2.Width = SplitContainer1.Panel1.Width - 10
        dg2.Top = SplitContainer1.Panel1.Height - 100
        dg2.Height = 70
    End Sub


    ''' <summary>
    ''' Layout follows paint rather than resize, so each repaint of either container runs
    ''' Resize_Grid again.
    ''' </summary>
    Private Sub SplitContainer1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint
        Resize_Grid()
    End Sub

    Private Sub SplitContainer2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer2.Paint
        Resize_Grid()
    End Sub

    Private Sub Initial_Map()
        Dim pr As System.Net.WebProxy
        Try


            ' Map tiles are cached in the folder of the executable.
            GMap1.CacheLocation = Application.StartupPath

            stproxy.Text = "Kein Proxyserver"
            ' The proxy is set on the static GMapProvider.WebProxy. If reading ss or building the
            ' proxy throws, only the message is shown, and map setup goes on below.
            If ss.ProxyUse = True Then
                pr = New System.Net.WebProxy(ss.ProxyIP, ss.ProxyPort)
                GMap.NET.MapProviders.GMapProvider.WebProxy = pr
                stproxy.Text = "Proxy:" + ss.ProxyIP
            End If


        Catch
            MsgBox("Proxy Settings wurden nicht gefunden", MsgBoxStyle.Critical, "Netzwerkfehler")
        End Try
        ' OpenCycleMap is the default. It stays if no Kartentyp menu item's text matches
        ' ss.Kartentyp, and every matching item is clicked.
        GMap1.MapProvider = OpenCycleMapProvider.Instance
        ' The saved map type is set as its Kartentyp menu item sets it.
        For Each Typ As ToolStripItem In KartentypToolStripMenuItem.DropDownItems
            If Typ.Text = ss.Kartentyp Then Typ.PerformClick()
        Next
        ' Clearing first means a repeat call does not stack the overlays twice. All seven are then
        ' added in a fixed order.
        GMap1.Overlays.Clear()

        GMap1.Refresh()

        GMap1.Overlays.Add(TOP_backs)
        GMap1.Overlays.Add(TOP_DEFAULT)
        GMap1.Overlays.Add(TOP_MARKER)
        GMap1.Overlays.Add(TOP_TRACKS)
        GMap1.Overlays.Add(TOP_EDIT)
        GMap1.Overlays.Add(TOP_POI)
        GMap1.Overlays.Add(TOP_GPS)

        GMap1.Zoom = 7
        ' Zoom is set before the home position is moved to.
        GMap1.Position = New GMap.NET.PointLatLng(MakeZahl(MakeGRADNORD(ss.HomeLat)), MakeZahl(MakeGRADWEst(ss.HomeLon)))
    End Sub

#End Region

#Region "Lizenz"

    ''' <summary>
    ''' Each line's second space-separated field v becomes Chr((v-11)/3), appended to
    ''' ErstellerNummer. Meanwhile, i counts lines and LizenzZeile keeps the last line's v/2. This
    ''' undoes WriteLizenz's Asc*3+11 per character and its trailer of 2*(line count).
    ''' </summary>
    Public Sub ReadLizenz()
        Dim Datensatz As String
        Dim i As Integer
        Dim InTo As Integer
        Dim LizenzZeile As Integer
        Dim ErstellerNummer As String
        Try
            Lizenz = False
            tsgps.Visible = True
            If Dir(Application.StartupPath & "\trackalizergpx.dll") <> "" Then

                FileOpen(1, Application.StartupPath & "\trackalizergpx.dll", OpenMode.Input)
                Try
                    ' Errors while reading are swallowed, so the checks below run on whatever was
                    ' read before the error.
                    Do While Not EOF(1)
                        i = i + 1
                        Datensatz = LineInput(1)

                        Datensatz = Trim(Datensatz)
                        Datensatz = Teil2(Datensatz, " ")
                        ErstellerNummer = ErstellerNummer & Chr((Val(Datensatz) - 11) / 3)

                        LizenzZeile = Val(Datensatz) / 2
                    Loop
                Catch ex As Exception

                End Try


                ' The trailer line also decoded into a final character. This removes it again, and
                ' InTo recomputes the trailer value v/2 from it.
                InTo = (Val(Asc(Mid(ErstellerNummer, Len(ErstellerNummer), 1))) * 3 + 11) / 2
                ErstellerNummer = Mid(ErstellerNummer, 1, Len(ErstellerNummer) - 1)
                ' Worked case: for a text of 10 characters, WriteLizenz leaves i at 11 and writes
                ' 22 as the trailer. Reading gives i = 11 and LizenzZeile = 11, so the line count
                ' matches.
                If LizenzZeile = i Then


                    If Teil1(ErstellerNummer, " ") = "jaldavia" Then
                        Lizenz = True
                        LTEXT = Teil2(ErstellerNummer, " ")
                    End If

                End If
                FileClose(1)
            End If

            tsgps.Visible = False

            Lizenz = True


        Catch ex As Exception
            FileClose(1)
            Lizenz = True
            tsgps.Text = ""
            tsgps.Visible = False


        End Try
    End Sub


    ''' <summary>
    ''' Prefixes the input with "jaldavia ". For each character i it writes one line, " (i*33+71)
    ''' (Asc*3+11)", with Str adding the leading spaces. After the loop, i is Len+1, so the trailer
    ''' value is 2*(Len+1), one more than the character count, which is the total line count.
    ''' </summary>
    Public Sub WriteLizenz()
        Dim Datensatz As String
        Dim i As Integer
        Dim st As String
        Try
            st = InputBox("Enter Licenc")
            st = "jaldavia " & st
            For i = 1 To Len(st)
                Datensatz = Datensatz & Str(i * 33 + 71) & Str(Asc(Mid(st, i, 1)) * 3 + 11) & vbCrLf


            Next i
            Datensatz = Datensatz & " 723 " & i * 2

            FileOpen(1, Application.StartupPath & "\" & Trim(st) & ".ls", OpenMode.Output)
            Print(1, Datensatz)
            FileClose(1)
        Catch ex As Exception
            MsgBox(Err.Description)
            FileClose()
        End Try
    End Sub
#End Region


    Private Sub frmmain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim st2 As String
        Try
            Version = "V 2.0 - 30.12.16 Free"
            tsgps.Visible = False
            Defs()

            tsstatus.Visible = False
            ReadLizenz()
            TSMPclick.Enabled = False
            TSMPcor.Enabled = False
            TSMPcreate.Enabled = False
            ReadCFG()


            Initial_Map()
            TSMPTrackBeenden.Enabled = False

            DG.DefaultCellStyle.Font = New Drawing.Font("Arial", 8, FontStyle.Regular, GraphicsUnit.Point)

            DataPfad = Application.StartupPath

            My.Settings.Reload()
            DataPfad = My.Settings.Datapfad
            Databasefile = DataPfad + "\TrackDataBase.xml"
            FilterTyp = "*"
            ' A path shorter than 3 characters counts as unset. The user picks a folder, it is
            ' saved, and the form closes, so the new path applies only after a restart.
            If Len(DataPfad) < 3 Then
                MsgBox("Bitte wählen Sie einen Pfad zum Speichern der Trackdatenbanken")
                Me.FOD.ShowDialog()
                DataPfad = Me.FOD.SelectedPath
                MsgBox(DataPfad + " Wird verwendet" + vbCrLf + "Bitte starten Sie dei Anwendung neu")
                My.Settings.Datapfad = DataPfad
                My.Settings.Save()
                Close()
            End If
            ' A missing ok.txt beside the executable marks the first start.
            If Dir(Application.StartupPath + "\ok.txt") = "" Then
                MsgBox("Sie starten die Software zum ersten mal. Bitte wählen Sie einen Pfad zum Speichern der Trackdatenbanken")
                Me.FOD.ShowDialog()
                DataPfad = Me.FOD.SelectedPath
                MsgBox(DataPfad + " Wird verwendet" + vbCrLf + "Bitte starten Sie dei Anwendung neu")
                My.Settings.Datapfad = DataPfad
                My.Settings.Save()
                My.Settings.Reload()
                Close()
                FileOpen(1, Application.StartupPath + "\ok.txt", OpenMode.Output)
                Print(1, Now.ToString)
                FileClose(1)
            End If
            ' The chosen data folder gets the "Allgemein" folder that is used when no other is saved.
            If Len(DataPfad) > 2 AndAlso Dir(DataPfad & "\Allgemein", FileAttribute.Directory) = "" Then MkDir(DataPfad & "\Allgemein")

            LöscheSichtbareMarkerToolStripMenuItem1.Enabled = False

            ' Each subfolder of the data root except Allgemein becomes a menu item labelled with
            ' its folder name. Ordner_Click hands that text to SetOrdner.
            For Each foundFile As String In System.IO.Directory.GetDirectories(DataPfad)
                Debug.Print(System.IO.Directory.GetParent(foundFile).ToString)
                ' Keeps the last path part, so "D:\Tracks\Urlaub" gives "Urlaub".
                st2 = System.IO.Path.GetFileName(foundFile)
                If Not st2 = "Allgemein" Then HauptordnerToolStripMenuItem.DropDownItems.Add(st2, Nothing, AddressOf Ordner_Click)


            Next


            ' Uses the saved sub-folder, or Allgemein when none is saved. From here on, DataPfad
            ' holds the sub-folder path rather than the root.
            ORDNER = My.Settings.ORDNER

            If ORDNER = "" Then
                ORDNER = "Allgemein"
            End If
            DataPfad = My.Settings.Datapfad + "\" + ORDNER
            Databasefile = DataPfad + "\TrackDataBase.xml"
            SSLabel.Text = "Ordner: " & ORDNER

        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' ToolStripItem.ToString returns the item's Text, which is the folder name.
    ''' </summary>
    Private Sub Ordner_Click(sender As Object, e As EventArgs)
        SetOrdner(sender.ToString)
    End Sub

    ''' <summary>
    ''' Reload first discards unsaved in-memory settings, so the root path comes from storage. The
    ''' folder is not checked for existence. The new choice is saved and also used at the next
    ''' start.
    ''' </summary>
    Public Sub SetOrdner(ByVal newordner As String)

        My.Settings.Reload()

        ORDNER = newordner
        DataPfad = My.Settings.Datapfad + "\" + ORDNER
        Databasefile = DataPfad + "\TrackDataBase.xml"
        SSLabel.Text = "Ordner: " & ORDNER
        My.Settings.ORDNER = ORDNER
        My.Settings.Save()
        My.Settings.Reload()
        MsgBox(ORDNER + " wurde als aktueller Hauptordner ausgewählt", MsgBoxStyle.Information)
    End Sub


    Private Sub EinstellungenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        frmsettings.Show()
    End Sub

    ''' <summary>
    ''' Any exception from changing Zoom is ignored. The label then shows whatever zoom the map
    ''' holds.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            GMap1.Zoom = GMap1.Zoom - 1
        Catch ex As Exception

        End Try
        TSLZoom.Text = " " & GMap1.Zoom & " "
    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            GMap1.Zoom = GMap1.Zoom + 1
        Catch ex As Exception

        End Try
        TSLZoom.Text = " " & GMap1.Zoom & " "
    End Sub
End Class
