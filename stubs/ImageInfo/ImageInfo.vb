' Stand-in for the gma.Drawing.ImageInfo EXIF reader, which no registry here serves. It holds only
' the members TrackAlyzer uses: the EXIF date (0x0132), camera make (0x010F) and model (0x0110),
' read through System.Drawing; empty where a tag is missing. A file is read through a temporary
' copy (GDI+ reads EXIF only from a file), so the photo itself is not kept open.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Namespace gma.Drawing.ImageInfo

    Public Class Info
        Private ReadOnly mTags As New Dictionary(Of Integer, String)

        Public Sub New()
        End Sub

        Public Sub New(fileName As String)
            Dim kopie As String = Path.GetTempFileName()
            File.WriteAllBytes(kopie, File.ReadAllBytes(fileName))
            Using img As Image = Image.FromFile(kopie)
                Read(img)
            End Using
            File.Delete(kopie)
        End Sub

        Private Sub Read(img As Image)
            For Each item As PropertyItem In img.PropertyItems
                If item.Type = 2 AndAlso item.Value IsNot Nothing Then
                    mTags(item.Id) = Encoding.ASCII.GetString(item.Value).TrimEnd(ChrW(0))
                End If
            Next
        End Sub

        Private Function Tag(id As Integer) As String
            If mTags.ContainsKey(id) Then Return mTags(id)
            Return ""
        End Function

        ''' <summary>"yyyy:MM:dd HH:mm:ss"</summary>
        Public ReadOnly Property DateTime As String
            Get
                Return Tag(&H132)
            End Get
        End Property

        Public ReadOnly Property EquipMake As String
            Get
                Return Tag(&H10F)
            End Get
        End Property

        Public ReadOnly Property EquipModel As String
            Get
                Return Tag(&H110)
            End Get
        End Property
    End Class

End Namespace
