' Stand-in for "GPS Viewer.exe", the GPS logger maker's setup tool that GPS Logger > Setup SkyTraq
' starts. The real tool talks to the logger device and can't be had here; this window only says
' what it stands in for.
Imports System.Windows.Forms

Module GPSViewer
    Sub Main()
        Dim frm As New Form With {.Text = "GPS Viewer", .Width = 420, .Height = 120}
        frm.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = "Platzhalter für das SkyTraq Setup-Programm des GPS Logger Herstellers (nicht enthalten)."})
        Application.Run(frm)
    End Sub
End Module
