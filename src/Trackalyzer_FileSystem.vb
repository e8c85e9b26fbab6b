Module Trackalyzer_FileSystem
    ''' <summary>
    ''' The eight lines must come in the order WriteSettings writes them. Without cfg.txt, ss keeps
    ''' its previous values. A missing or bad line is reported and leaves the values from there on.
    ''' </summary>
    Public Sub ReadCFG()
        On Error GoTo Fehler
        If Dir(Application.StartupPath & "\cfg.txt", vbNormal) <> "" Then

            FileOpen(1, Application.StartupPath & "\cfg.txt", OpenMode.Input)
            ss.HomeLat = LineInput(1)
            ss.HomeLon = LineInput(1)
            Dim X As String = LineInput(1)
            ' Any value other than "1" or "0" leaves ProxyUse unchanged.
            If X = "1" Then ss.ProxyUse = True
            If X = "0" Then ss.ProxyUse = False
            ss.ProxyIP = LineInput(1)
            ' A non-numeric port makes CInt throw.
            ss.ProxyPort = CInt(LineInput(1))
            ss.Entfernung = LineInput(1)
            ss.geschwindigkeit = LineInput(1)
            ss.Kartentyp = LineInput(1)
            FileClose(1)
        End If
        Exit Sub
Fehler:
        MsgBox(Err.Description)
        FileClose(1)
    End Sub


    Sub WriteSettings()
        Try
            '# Einstellungen Speichern
            FileOpen(1, Application.StartupPath & "\cfg.txt", OpenMode.Output)
            Print(1, frmsettings.txtLAT.Text & vbCrLf)
            Print(1, frmsettings.txtLON.Text & vbCrLf)
            ' Exactly one branch runs, so the flag always fills one line and the lines after it
            ' stay aligned.
            If frmsettings.chkproxy.Checked = True Then
                Print(1, "1" & vbCrLf)
            End If
            If frmsettings.chkproxy.Checked = False Then
                Print(1, "0" & vbCrLf)
            End If
            Print(1, frmsettings.txtip.Text & vbCrLf)
            Print(1, frmsettings.txtport.Text & vbCrLf)
            Print(1, frmsettings.cmbEntfernung.Text & vbCrLf)
            Print(1, frmsettings.cmbgeschwindigkeit.Text & vbCrLf)
            Print(1, frmsettings.cmbKartentyp.Text & vbCrLf)
            FileClose(1)
        Catch ex As Exception
            MsgBox(Err.Description)
            FileClose(1)
        End Try
    End Sub


End Module
