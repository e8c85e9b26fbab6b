''' <summary>
''' Converts coordinates between signed decimal degrees and strings made of a hemisphere letter, a
''' degree sign, whole degrees and decimal minutes, and measures great-circle distances. The MakeMin
''' functions build the letter form, makeDP separates a joined pair with ";", and the MakeGRAD
''' functions parse it back to decimal text, all of them splitting with Teil1 and Teil2. Both
''' distance functions return metres and store the initial course in the shared MeasuredBearing.
''' </summary>
Module Trackalyzer_KoordinatenRechner


    ''' <summary>
    ''' Example: "-33.5" gives hemisphere S, degrees "33" and minutes 0.5 × 60 = 30, returned as
    ''' "S°33  30", because Str pads a positive number with a leading blank.
    ''' </summary>
    Function MakeMinNORD(ByVal koor As String) As String
        Try
            Dim hlper As String
            Dim NORTH As String
            koor = Trim(koor)
            ' A whole number gets its point, so that Teil1 finds the degrees.
            If InStr(koor, ".") = 0 Then koor = koor & ".0"
            If Mid(koor, 1, 1) = "-" Then NORTH = "S" Else NORTH = "N"
            hlper = Replace(Teil1(koor, "."), "-", "")
            Dim mins As Double = Val("0." & Teil2(koor, "."))
            mins = Format(mins * 60, "0.000")
            Return NORTH & "°" & hlper & " " & Str(mins)
        Catch ex As Exception
            Return "X"
        End Try
    End Function
    ''' <summary>
    ''' Follows the same steps as MakeMinNORD, with W for a leading minus and E otherwise; it has no
    ''' Try, so exceptions reach the caller.
    ''' </summary>
    Function MakeMinWEST(ByVal koor As String) As String
        Dim hlper As String
        Dim WEST As String
        koor = Trim(koor)
        If InStr(koor, ".") = 0 Then koor = koor & ".0"
        If Mid(koor, 1, 1) = "-" Then WEST = "W" Else WEST = "E"
        hlper = Replace(Teil1(koor, "."), "-", "")
        Dim mins As Double = Val("0." & Teil2(koor, "."))
        mins = Format(mins * 60, "0.000")
        Return WEST & "°" & hlper & " " & Str(mins)
    End Function

    ''' <summary>
    ''' Only when no ";" is present does each E or W get a ";" before it, matched case-sensitively:
    ''' "N°52 30E°13 24" becomes "N°52 30;E°13 24".
    ''' </summary>
    Function makeDP(ByVal kor As String) As String
        If InStr(kor, ";", CompareMethod.Binary) < 1 Then
            If InStr(kor, "E", CompareMethod.Binary) > 0 Then kor = Replace(kor, "E", ";E")
            If InStr(kor, "W", CompareMethod.Binary) > 0 Then kor = Replace(kor, "W", ";W")
        End If
        Return kor
    End Function
    ''' <summary>
    ''' Inverse of MakeMinWEST: letters and degree signs are stripped, the text is split at the
    ''' first space into degrees and minutes, and minutes/60 is added, so "W°13 24" gives 13 + 0.4,
    ''' returned as "-13.4".
    ''' </summary>
    Function MakeGRADWEst(ByVal koor As String) As String

        Dim WEST As String
        koor = Trim(koor)
        If Mid(koor, 1, 1) = "E" Then WEST = ""
        If Mid(koor, 1, 1) = "W" Then WEST = "-"
        koor = Replace(koor, "E°", "")
        koor = Replace(koor, "W°", "")
        koor = Replace(koor, "E ", "")
        koor = Replace(koor, "W ", "")

        koor = Replace(koor, "E", "")
        koor = Replace(koor, "W", "")
        koor = Replace(koor, "°", "")
        Dim hlper As String = Trim(Teil1(koor, " "))
        Dim mins As Double = Val(Trim(Teil2(koor, " ")))
        mins = mins / 60
        Dim druff As String = Str(Val(hlper) + mins)
        If WEST = "-" Then druff = "-" & Trim(druff)

        Return Replace(druff, ",", ".")
    End Function
    ''' <summary>
    ''' Inverse of MakeMinNORD, with S giving a negative result; unlike MakeGRADWEst it does not
    ''' trim first, so the letter must be the very first character to set the sign.
    ''' </summary>
    Function MakeGRADNORD(ByVal koor As String) As String

        Dim NORD As String
        Dim hlper As String
        If Mid(koor, 1, 1) = "N" Then NORD = ""
        If Mid(koor, 1, 1) = "S" Then NORD = "-"
        koor = Replace(koor, "N°", "")
        koor = Replace(koor, "S°", "")
        koor = Replace(koor, "S ", "")
        koor = Replace(koor, "N ", "")
        koor = Replace(koor, "S", "")
        koor = Replace(koor, "N", "")
        koor = Replace(koor, "°", "")

        hlper = Trim(Teil1(koor, " "))
        Dim mins As Double = Val(Trim(Teil2(koor, " ")))
        mins = mins / 60
        Dim druff As String = Str(Val(hlper) + mins)
        If NORD = "-" Then druff = "-" & Trim(druff)
        Return Replace(druff, ",", ".")

    End Function
    ''' <summary>
    ''' Spherical law of cosines: the cosine of the central angle is sin φ1 sin φ2 + cos φ1 cos φ2
    ''' cos Δλ; its arccosine is scaled by both constants and returned times 1000.
    ''' </summary>
    Public Function CalcDistance(ByVal Nstart As Double, ByVal Wstart As Double, ByVal Nstop As Double, ByVal Wstop As Double) As Double

        Dim a1 As Double
        Dim a2 As Double
        Dim SinB1 As Double
        Dim SinB2 As Double
        Dim CosB1 As Double
        Dim CosB2 As Double
        Dim CosW1W2 As Double
        Dim dist As Double
        Dim distkm As Double
        Dim bearing As Double

        a1 = Nstart * Math.PI / 180
        a2 = Nstop * Math.PI / 180

        SinB1 = Math.Sin(a1)
        SinB2 = Math.Sin(a2)
        CosB1 = Math.Cos(a1)
        CosB2 = Math.Cos(a2)
        CosW1W2 = Math.Cos((Wstart - Wstop) * Math.PI / 180)

        dist = (SinB1 * SinB2 + CosB1 * CosB2 * CosW1W2)

        distkm = (Math.Acos(dist)) * 3440.188444924406

        distkm = distkm * 1.852

        ' Arccosine only yields 0 to 180 degrees, so when the stop has the larger longitude the
        ' angle is kept, and otherwise it is subtracted from 360: (0,0) to (0,1) gives 90, and
        ' (0,1) to (0,0) gives 270.
        If (Wstart - Wstop) < 0 Then
            bearing = 0
        Else
            bearing = 360
        End If


        MeasuredBearing = Math.Abs((Math.Acos(Math.Sin(a2) / Math.Sin(Math.Acos(dist)) / Math.Cos(a1) - Math.Tan(a1) / Math.Tan(Math.Acos(dist))) * 180 / Math.PI) - bearing)

        Return distkm * 1000

    End Function
    Public Function Sonderzeichen(ByVal txt As String) As String
        txt = Replace(txt, "+", "-")
        txt = Replace(txt, "#", "_")
        txt = Replace(txt, " ", "_")
        Return txt
    End Function

    ''' <summary>
    ''' Repeats CalcDistance step for step, including the overwrite of MeasuredBearing.
    ''' </summary>
    Public Function CalcTempDistance(ByVal Nstart As Double, ByVal Wstart As Double, ByVal Nstop As Double, ByVal Wstop As Double) As Double

        Dim a1 As Double
        Dim a2 As Double
        Dim SinB1 As Double
        Dim SinB2 As Double
        Dim CosB1 As Double
        Dim CosB2 As Double
        Dim CosW1W2 As Double
        Dim dist As Double
        Dim distkm As Double
        Dim bearing As Double

        a1 = Nstart * Math.PI / 180
        a2 = Nstop * Math.PI / 180

        SinB1 = Math.Sin(a1)
        SinB2 = Math.Sin(a2)
        CosB1 = Math.Cos(a1)
        CosB2 = Math.Cos(a2)
        CosW1W2 = Math.Cos((Wstart - Wstop) * Math.PI / 180)

        dist = (SinB1 * SinB2 + CosB1 * CosB2 * CosW1W2)

        distkm = (Math.Acos(dist)) * 3440.188444924406

        distkm = distkm * 1.852

        If (Wstart - Wstop) < 0 Then
            bearing = 0
        Else
            bearing = 360
        End If


        MeasuredBearing = Math.Abs((Math.Acos(Math.Sin(a2) / Math.Sin(Math.Acos(dist)) / Math.Cos(a1) - Math.Tan(a1) / Math.Tan(Math.Acos(dist))) * 180 / Math.PI) - bearing)

        Return distkm * 1000

    End Function
End Module
