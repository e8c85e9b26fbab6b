' Lists the .jpg files of a chosen folder with their reformatted capture time, then ties each
' checked picture to a track point in frmmain.DG by time. Button1_Click must run first, since
' Button2_Click reads the rows it fills. Each match is copied into Trackalyzer_Values.DataPfad
' under a generated name, which is also written to column 12 of that point. The track can then be
' saved and reloaded through frmmain.
Imports System
Imports System.IO
Public Class frmBilder
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Try
        ' Rows already added stay in the grid if a later file fails, because the Catch only
        ' reports the error.
        DG.Rows.Clear()
        frmmain.FOD.ShowDialog()
        txtOrdner.Text = frmmain.FOD.SelectedPath
        Dim aryFi As String() = IO.Directory.GetFiles(txtOrdner.Text)

        For Each FileName As String In aryFi
            If LCase(Path.GetExtension(FileName)) = ".jpg" Then
                Dim GPSinfo As New gma.Drawing.ImageInfo.Info(FileName)
                Dim GPSTime As String = GPSinfo.DateTime
                Dim Datum As String = Teil1(GPSTime, " ")
                Dim Zeit As String = Teil2(GPSTime, " ")
                ' Colons in the date part become hyphens, so 2012:05:03 turns into 2012-05-03 and
                ' Date.Parse in Button2_Click can read it.
                GPSTime = Replace(Datum, ":", "-") & " " & Zeit

                DG.Rows.Add(True, FileName, GPSTime)
                GPSinfo = Nothing
            End If
        Next

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        Try
            ' The track file name comes from frmmain's title text after the "-", with any folder
            ' part removed.
            Dim Filename As String = Teil2(frmmain.Text, "-")
            Filename = Trim(Filename)
            Filename = System.IO.Path.GetFileName(Filename)

            Dim DatumDiffBild As Date
            Dim DatumDiffGPX As Date
            Dim FilenameBild As String
            Dim newFilenamePrefix As String
            Dim newFilename As String
            Dim secdiff As Double
            Dim imgcount As Integer
            pbBilder.Maximum = DG.Rows.Count
            PBPunkte.Maximum = frmmain.DG.Rows.Count

            For i = 0 To DG.Rows.Count - 1
                pbBilder.Value = i
                pbBilder.Refresh()
                ' Rows with an empty file name are skipped.
                If DG.Item(1, i).Value <> "" Then
                    Debug.Print(CStr(DG.Item(0, i).Value))
                    If DG.Item(0, i).Value = "True" Then
                        DatumDiffBild = Date.Parse(DG.Item(2, i).Value)
                        DatumDiffGPX = Date.Parse(frmmain.DG.Item(0, 0).Value)

                        ' The result is the track's first time minus the picture time in seconds.
                        ' Picture 10:00:00 and first point 10:00:05 give 5, so the picture
                        ' predates the track and is skipped.
                        secdiff = DateDiff(DateInterval.Second, DatumDiffBild, DatumDiffGPX)
                        If secdiff > 0 Then
                            Continue For
                        End If

                        For j = 0 To frmmain.DG.Rows.Count - 1
                            PBPunkte.Value = j
                            PBPunkte.Refresh()
                            ' Points whose time cell is empty or one character long are skipped.
                            If Len(frmmain.DG.Item(0, j).Value) > 1 Then
                                DatumDiffGPX = Date.Parse(frmmain.DG.Item(0, j).Value)
                                secdiff = DateDiff(DateInterval.Second, DatumDiffBild, DatumDiffGPX)

                                ' The first point at or after the picture time wins, and Exit For
                                ' stops the search there. A later picture matching the same point
                                ' overwrites its column 12.
                                If secdiff >= 0 Then
                                    FilenameBild = Teil1(Path.GetFileName(DG.Item(1, i).Value), ".")
                                    newFilenamePrefix = Teil1(Filename, ".") & "+" & FilenameBild & "#"
                                    ' Commas and dots in columns 1 and 2 become "!", so 47.123
                                    ' turns into 47!123 and the only dot left is the one before
                                    ' jpg.
                                    newFilename = newFilenamePrefix & Replace(Replace(frmmain.DG.Item(1, j).Value, ",", "!"), ".", "!") & "_" & Replace(Replace(frmmain.DG.Item(2, j).Value, ",", "!"), ".", "!")
                                    frmmain.DG.Item(12, j).Value = newFilename & ".jpg"
                                    FileSystem.FileCopy(DG.Item(1, i).Value, Trackalyzer_Values.DataPfad & "\" & newFilename & ".jpg")
                                    imgcount = imgcount + 1
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If
            Next
            If MsgBox("Es wurden " & imgcount & " Bilder dem Track zugeordnet" & vbNewLine & _
                      "Der Track muss gespeichert werden und aus der Datenbank neu geladen werden, um die Änderungen wirksam zu machen" & vbNewLine & vbNewLine & _
                      "Soll der Track gespeichert werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' The track is saved before it is read back from DataPfad, so the reload sees the
                ' new picture names.
                frmmain.SaveCurrentTrack()
                frmmain.ReadGPX(Trackalyzer_Values.DataPfad & "\" & Filename)
                frmmain.CalcGPX(True)
                frmmain.AddTrackToMap()
                frmmain.ReadCords()

                frmmain.ShowHoehenDiagram(3)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub frmBilder_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both progress bars start from zero each time the form opens.
        pbBilder.Value = 0
        PBPunkte.Value = 0
    End Sub
End Class
