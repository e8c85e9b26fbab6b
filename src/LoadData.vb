Imports System.IO.Ports
Public Class LoadData

    Private Sub LoadData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each port As String In SerialPort.GetPortNames()
            cmbport.Items.Add(port)
            ' Each port found overwrites the box text, so the last name listed ends up
            ' preselected. With no ports the box stays empty.
            cmbport.Text = port
        Next
    End Sub

    ''' <summary>
    ''' Reads the logger's NMEA lines until it stops sending (a read timeout), then loads them as a
    ''' track the way Datei > Importieren > NMEA does.
    ''' </summary>
    Private Sub cmdLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLaden.Click
        Dim zeilen As New List(Of String)
        Try
            frmmain.SP1.BaudRate = 4800
            frmmain.SP1.PortName = cmbport.Text
            ' Three seconds without a complete line ends the read loop below.
            frmmain.SP1.ReadTimeout = 3000
            frmmain.SP1.Open()
        Catch ex As Exception
            MsgBox("Der Port " & cmbport.Text & " kann nicht geöffnet werden" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Try
            Do
                ' This loop has no exit of its own. Any exception, the timeout or a port error,
                ' ends it and keeps the lines read so far.
                zeilen.Add(frmmain.SP1.ReadLine())
            Loop
        Catch ex As Exception
        End Try
        frmmain.SP1.Close()
        ' The grid is emptied first so the logger's lines replace the previous track.
        frmmain.DG.Rows.Clear()
        frmmain.ReadNMEA(zeilen)
        Me.Close()
    End Sub

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub
End Class
