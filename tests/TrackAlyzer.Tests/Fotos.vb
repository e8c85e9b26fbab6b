' Test helper: JPEG photos with an EXIF block (date, camera make and model, and optionally a GPS
' position), written byte by byte as the EXIF format lays them out.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Text

Friend Module Fotos

    ''' <summary>
    ''' Encodes an 8×8 bitmap as JPEG. When zeit is given, it inserts an APP1 EXIF segment right
    ''' after the first two bytes (the start marker), ahead of the rest of the encoder output. mm
    ''' selects big-endian TIFF.
    ''' </summary>
    Public Function Jpeg(datei As String, Optional zeit As String = Nothing, Optional lat As Double = 0, Optional lon As Double = 0, Optional mm As Boolean = False) As String
        Dim ms As New MemoryStream
        Using bmp As New Bitmap(8, 8)
            bmp.Save(ms, ImageFormat.Jpeg)
        End Using
        Dim roh As Byte() = ms.ToArray()
        Dim aus As New MemoryStream
        aus.Write(roh, 0, 2)
        If zeit IsNot Nothing Then
            Dim exif As Byte() = Tiff(zeit, lat, lon, mm)
            ' The two-byte, big-endian length counts itself and the 6-byte "Exif" header but not
            ' the marker. A 200-byte TIFF gives 208, written as 00 D0.
            aus.Write({&HFF, &HE1, CByte((exif.Length + 8) >> 8), CByte((exif.Length + 8) And 255)}, 0, 4)
            aus.Write(Encoding.ASCII.GetBytes("Exif" & ChrW(0) & ChrW(0)), 0, 6)
            aus.Write(exif, 0, exif.Length)
        End If
        aus.Write(roh, 2, roh.Length - 2)
        File.WriteAllBytes(datei, aus.ToArray())
        Return datei
    End Function

    ''' <summary>Little-endian ("II") or, with mm, big-endian ("MM") TIFF: IFD0 with make, model, date and a GPS IFD pointer; the GPS IFD with N/E and the position.</summary>
    Private Function Tiff(zeit As String, lat As Double, lon As Double, mm As Boolean) As Byte()
        ' BitConverter yields the machine's byte order, little-endian on the usual platforms, so
        ' reversing gives the big-endian order that "MM" declares.
        Dim n As Func(Of Byte(), Byte()) = Function(x) If(mm, x.Reverse().ToArray(), x)
        Dim make As Byte() = Encoding.ASCII.GetBytes("Testkamera AG" & ChrW(0))
        Dim model As Byte() = Encoding.ASCII.GetBytes("Modell 1" & ChrW(0))
        Dim datum As Byte() = Encoding.ASCII.GetBytes(zeit & ChrW(0))
        ' IFD0 follows the 8-byte header. Each IFD is 54 bytes: a 2-byte count, four 12-byte
        ' entries and a 4-byte next offset. The GPS IFD therefore starts at 62 and the data area
        ' at 116, all counted from the TIFF header.
        Dim ifd0 As Integer = 8, ifd0Len As Integer = 2 + 4 * 12 + 4
        Dim gps As Integer = ifd0 + ifd0Len, gpsLen As Integer = 2 + 4 * 12 + 4
        Dim daten As Integer = gps + gpsLen
        Dim b As New List(Of Byte)
        b.AddRange(If(mm, New Byte() {&H4D, &H4D, 0, 42}, New Byte() {&H49, &H49, 42, 0})) : b.AddRange(n(BitConverter.GetBytes(ifd0)))
        Dim extra As New List(Of Byte)
        ' Writes one 12-byte entry. A value of up to 4 bytes is stored inline and zero-padded
        ' without passing through n, so the caller supplies it already ordered. A longer value
        ' goes to extra, and the entry holds its offset daten + extra.Count.
        Dim eintrag = Sub(tag As Integer, typ As Integer, anzahl As Integer, wert As Byte())
                          b.AddRange(n(BitConverter.GetBytes(CUShort(tag)))) : b.AddRange(n(BitConverter.GetBytes(CUShort(typ))))
                          b.AddRange(n(BitConverter.GetBytes(anzahl)))
                          If wert.Length <= 4 Then
                              b.AddRange(wert) : b.AddRange(New Byte(3 - wert.Length) {})
                          Else
                              ' With the time "2020:05:01 10:00:15", make lands at 116 (14 bytes),
                              ' model at 130 (9), the date at 139 (20), the latitude at 159 and
                              ' the longitude at 183.
                              b.AddRange(n(BitConverter.GetBytes(daten + extra.Count))) : extra.AddRange(wert)
                          End If
                      End Sub
        ' The entry count must match both the eintrag calls below and ifd0Len, or every later
        ' offset shifts.
        b.AddRange(n(BitConverter.GetBytes(CShort(4))))
        eintrag(&H10F, 2, make.Length, make)
        eintrag(&H110, 2, model.Length, model)
        eintrag(&H132, 2, datum.Length, datum)
        eintrag(&H8825, 4, 1, n(BitConverter.GetBytes(gps)))
        ' The zero next-IFD offset ends IFD0 and keeps the GPS IFD at exactly 62.
        b.AddRange(New Byte(3) {})
        b.AddRange(n(BitConverter.GetBytes(CShort(4))))
        eintrag(1, 2, 2, {AscW("N"c), 0})
        eintrag(2, 5, 3, Grad(lat, n))
        eintrag(3, 2, 2, {AscW("E"c), 0})
        eintrag(4, 5, 3, Grad(lon, n))
        b.AddRange(New Byte(3) {})
        ' extra goes last so that it starts at daten, where the stored offsets point.
        b.AddRange(extra)
        Return b.ToArray()
    End Function

    ''' <summary>Degrees, minutes and seconds as three rationals (seconds in 1/1000).</summary>
    Private Function Grad(wert As Double, n As Func(Of Byte(), Byte())) As Byte()
        ' 49.5 gives 49, 30 and 0. 49.002 gives 49, 0 and 7200/1000, i.e. 7.2 s.
        Dim g As Integer = Math.Truncate(wert)
        Dim m As Integer = Math.Truncate((wert - g) * 60)
        Dim s As Integer = Math.Round(((wert - g) * 60 - m) * 60 * 1000)
        Dim l As New List(Of Byte)
        For Each z As Integer() In {New Integer() {g, 1}, New Integer() {m, 1}, New Integer() {s, 1000}}
            ' Each rational is written as numerator, then denominator, each as 4 bytes put into
            ' byte order separately.
            l.AddRange(n(BitConverter.GetBytes(z(0)))) : l.AddRange(n(BitConverter.GetBytes(z(1))))
        Next
        Return l.ToArray()
    End Function
End Module
