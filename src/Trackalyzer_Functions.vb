''' <summary>
''' Small string helpers: Teil1 and Teil2 split a text at the first occurrence of a separator into
''' the part before and after it, CleanUTF maps umlauts, brackets and some punctuation to plain
''' substitutes, and MakeZahl reads a number written with either decimal mark.
''' </summary>
Module Trackalyzer_Functions
    ''' <summary>
    ''' Example: Teil1("52.5", ".") gives "52" and Teil2 gives "5".
    ''' </summary>
    Public Function Teil1(ByVal TEXT As String, ByVal TRENNER As String) As String
        On Error GoTo L0
        Dim LängeText As Integer = Len(TEXT)
        Dim PosTrenner As Integer = InStr(1, TEXT, TRENNER)
        Teil1 = Mid(TEXT, 1, PosTrenner - 1)
        Exit Function
L0:
        Return False
    End Function

    Public Function Teil2(ByVal TEXT As String, ByVal TRENNER As String) As String
        On Error GoTo L0
        Dim LängeText As Integer = Len(TEXT)
        Dim PosTrenner As Integer = InStr(1, TEXT, TRENNER)
        Teil2 = Right(TEXT, LängeText - PosTrenner)
        Exit Function
L0:
        Return False
    End Function

    Function CleanUTF(ByVal text As String) As String

        text = Replace(text, "ä", "ae")
        text = Replace(text, "ö", "oe")
        text = Replace(text, "ü", "ue")
        text = Replace(text, "ß", "ss")
        text = Replace(text, "?", " ")
        text = Replace(text, "!", "")
        text = Replace(text, "<", "(")
        text = Replace(text, ">", ")")
        text = Replace(text, "{", "(")
        text = Replace(text, "}", ")")
        text = Replace(text, "[", "(")
        text = Replace(text, "]", ")")
        text = Replace(text, "<", "(")
        text = Replace(text, Chr(34), "")
        Return text


    End Function

    ''' <summary>
    ''' The comma becomes a point because Val reads only a point as decimal mark, so "3,5" gives 3.5
    ''' instead of 3.
    ''' </summary>
    Function MakeZahl(ByVal Z As String) As Double
        Try
            Z = Replace(Z, ",", ".")
            MakeZahl = Val(Z)
        Catch ex As Exception

        End Try
    End Function
End Module
