Imports System.IO

''' <summary>
''' One picture of the till's PhotoListView: the article (IDArt, IDDose, IndexArt in the caller's
''' article list), its label (Title), description, place in the list and thumbnail file.
''' </summary>
Public Class Photo
    Private _Title As String = ""
    Private _Description As String = ""
    Private _IDArt As Integer
    Private _IDDose As Integer
    Private _IndexArt As Integer
    Private _PhotoPosition As Integer
    Private _PhotoPath As String = ""
    Private Shared _NomeThumbnail As String = ""

    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = If(value, "")
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = If(value, "")
        End Set
    End Property
    Public Property IDArt() As Integer
        Get
            Return _IDArt
        End Get
        Set(ByVal value As Integer)
            _IDArt = value
        End Set
    End Property
    Public Property IDDose() As Integer
        Get
            Return _IDDose
        End Get
        Set(ByVal value As Integer)
            _IDDose = value
        End Set
    End Property
    Public Property IndexArt() As Integer
        Get
            Return _IndexArt
        End Get
        Set(ByVal value As Integer)
            _IndexArt = value
        End Set
    End Property
    Public Property PhotoPosition() As Integer
        Get
            Return _PhotoPosition
        End Get
        Set(ByVal value As Integer)
            _PhotoPosition = value
        End Set
    End Property
    Public Property PhotoPath() As String
        Get
            Return _PhotoPath
        End Get
        Set(ByVal value As String)
            _PhotoPath = If(value, "")
        End Set
    End Property

    ''' <summary>
    ''' The file name (no folder) of the thumbnail that CreateThumbnail wrote last.
    ''' </summary>
    Public Shared ReadOnly Property NomeThumbnail() As String
        Get
            Return _NomeThumbnail
        End Get
    End Property

    ''' <summary>
    ''' Writes into thumbFolder a copy of the picture ImagePath scaled to fit ThumbnailSize.Large,
    ''' as a PNG named after the picture. False when the picture can't be read or written.
    ''' </summary>
    Public Shared Function CreateThumbnail(ByVal ImagePath As String, ByVal thumbFolder As String) As Boolean
        Try
            Dim nome As String = Path.GetFileNameWithoutExtension(ImagePath) & ".png"
            If Not Directory.Exists(thumbFolder) Then Directory.CreateDirectory(thumbFolder)
            Using src As Image = Image.FromFile(ImagePath)
                Dim lato As Integer = ThumbnailSize.Large
                Dim scala As Double = Math.Min(lato / src.Width, lato / src.Height)
                Dim w As Integer = Math.Max(1, CInt(src.Width * scala))
                Dim h As Integer = Math.Max(1, CInt(src.Height * scala))
                Using bmp As New Bitmap(w, h)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(src, 0, 0, w, h)
                    End Using
                    bmp.Save(Path.Combine(thumbFolder, nome), Imaging.ImageFormat.Png)
                End Using
            End Using
            _NomeThumbnail = nome
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
