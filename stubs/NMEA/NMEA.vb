' Stand-in for the NMEA 0183 parser library used by frmGPS, which no registry here serves. It holds
' only the members TrackAlyzer uses: Parse splits a sentence into the fields after its address,
' without the checksum, and turns the latitude and longitude fields of GGA, RMC and GLL into
' decimal degrees.
Imports System.Globalization

Namespace NMEA

    Public Class NMEASentence
        ''' <summary>The fields after the sentence's address.</summary>
        Public parameters As Object() = New Object() {}
    End Class

    Public Class NMEAStandartSentence
        Inherits NMEASentence
    End Class

    Public Class NMEAProprietarySentence
        Inherits NMEASentence
    End Class

    Public NotInheritable Class NMEAParser

        ''' <summary>
        ''' "$P..." gives an NMEAProprietarySentence, any other address an NMEAStandartSentence.
        ''' </summary>
        Public Shared Function Parse(sentence As String) As NMEASentence
            Dim text As String = sentence.Trim()
            If text.Contains("*") Then text = text.Substring(0, text.IndexOf("*"c))
            Dim fields As String() = text.Split(","c)
            Dim address As String = fields(0).TrimStart("$"c)
            Dim result As NMEASentence
            If address.StartsWith("P") Then
                result = New NMEAProprietarySentence
            Else
                result = New NMEAStandartSentence
            End If
            Dim values(fields.Length - 2) As Object
            Array.Copy(fields, 1, values, 0, fields.Length - 1)
            Dim kind As String = If(address.Length > 3, address.Substring(address.Length - 3), address)
            If TypeOf result Is NMEAStandartSentence Then
                Select Case kind
                    Case "GGA" : Degrees(values, 1, 3)
                    Case "RMC" : Degrees(values, 2, 4)
                    Case "GLL" : Degrees(values, 0, 2)
                End Select
            End If
            result.parameters = values
            Return result
        End Function

        ''' <summary>ddmm.mmmm at lat and dddmm.mmmm at lon, each followed by its hemisphere field.</summary>
        Private Shared Sub Degrees(values As Object(), lat As Integer, lon As Integer)
            For Each i As Integer In New Integer() {lat, lon}
                Dim raw As Double
                If i + 1 >= values.Length OrElse Not Double.TryParse(CStr(values(i)), NumberStyles.Float, CultureInfo.InvariantCulture, raw) Then Continue For
                Dim deg As Double = Math.Truncate(raw / 100)
                Dim value As Double = deg + (raw - deg * 100) / 60
                Dim hemisphere As String = CStr(values(i + 1))
                If hemisphere = "S" OrElse hemisphere = "W" Then value = -value
                values(i) = value
            Next
        End Sub
    End Class

End Namespace
