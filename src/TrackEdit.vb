Public Class TrackEdit

    ''' <summary>
    ''' Shifts the time of every loaded point by the offset and computes the track again. Rows whose
    ''' time has one character or none stay as they are.
    ''' </summary>
    Private Sub cmdVerschieben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerschieben.Click
        Dim Offset As TimeSpan
        Dim eingabe As String = Trim(txtOffset.Text)
        If Not TimeSpan.TryParseExact(Replace(eingabe, "-", ""), "hh\:mm\:ss", Nothing, Offset) Then
            MsgBox("Bitte geben Sie die Verschiebung in der Form [-]hh:mm:ss an", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Mid(eingabe, 1, 1) = "-" Then Offset = Offset.Negate()
        For i As Integer = 0 To frmmain.DG.Rows.Count - 2
            If Len(frmmain.DG.Item(0, i).Value) > 1 Then
                frmmain.DG.Item(0, i).Value = Format(CDate(frmmain.DG.Item(0, i).Value).Add(Offset), "yyyy-MM-dd HH:mm:ss")
            End If
        Next
        frmmain.CalcGPX(False)
        frmmain.ReadCords()
        Me.Close()
    End Sub

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub
End Class
