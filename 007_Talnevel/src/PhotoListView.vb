Imports System.IO
Imports System.Linq

''' <summary>
''' The till's picture list: one item per article of a category, its thumbnail from the category's
''' thumbnails folder under the image folder and its label, each item's Tag a Photo. Items are moved
''' by dragging unless AllowDropDisabilita is set; a renamed label raises PhotoMetadataChanged.
''' </summary>
Public Class PhotoListView
    Inherits System.Windows.Forms.ListView

    Public Const ThumbnailFolder As String = "thumbnails"

    Public Class PhotoMetadataChangedEventArgs
        Inherits EventArgs
        Private _Photo As Photo
        Public Sub New(ByVal p As Photo)
            _Photo = p
        End Sub
        Public ReadOnly Property Photo() As Photo
            Get
                Return _Photo
            End Get
        End Property
    End Class

    Public Event PhotoMetadataChanged(ByVal sender As Object, ByVal e As PhotoMetadataChangedEventArgs)

    Private _AllowDropDisabilita As Boolean = False
    Private _ModificaItems As Boolean = False
    Private _Immagini As New ImageList

    Public Sub New()
        _Immagini.ColorDepth = ColorDepth.Depth32Bit
        _Immagini.ImageSize = New Size(ThumbnailSize.Large, ThumbnailSize.Large)
        Me.LargeImageList = _Immagini
        Me.View = View.LargeIcon
        Me.DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' True stops items from being dragged to another place.
    ''' </summary>
    Public Property AllowDropDisabilita() As Boolean
        Get
            Return _AllowDropDisabilita
        End Get
        Set(ByVal value As Boolean)
            _AllowDropDisabilita = value
        End Set
    End Property

    ''' <summary>
    ''' Set when items were moved; the caller clears it once it has saved the new places.
    ''' </summary>
    Public Property ModificaItems() As Boolean
        Get
            Return _ModificaItems
        End Get
        Set(ByVal value As Boolean)
            _ModificaItems = value
        End Set
    End Property

    ''' <summary>
    ''' Starts editing the label of the selected item.
    ''' </summary>
    Public Sub Rename()
        If SelectedItems.Count = 0 Then Exit Sub
        LabelEdit = True
        SelectedItems(0).BeginEdit()
    End Sub

    ''' <summary>
    ''' Makes the thumbnails of the pictures in PathImg\Categoria into PathImg\Categoria\thumbnails.
    ''' </summary>
    Public Sub CaricaAlbum(ByVal Categoria As String, ByVal PathImg As String)
        Dim cartella As String = Path.Combine(PathImg, Categoria)
        If Not Directory.Exists(cartella) Then Exit Sub
        Dim thumb As String = Path.Combine(cartella, ThumbnailFolder)
        If Not Directory.Exists(thumb) Then Directory.CreateDirectory(thumb)
        For Each f As String In Directory.GetFiles(cartella)
            Select Case Path.GetExtension(f).ToLower
                Case ".jpg", ".jpeg", ".png", ".bmp", ".gif"
                    If Not File.Exists(Path.Combine(thumb, Path.GetFileNameWithoutExtension(f) & ".png")) Then
                        Photo.CreateThumbnail(f, thumb)
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shows the articles in the order of their Posizione; the thumbnail of each is
    ''' PathImg\Categoria\thumbnails\Path (none when the file is missing).
    ''' </summary>
    Public Sub CaricaListaArticoli(ByVal Lista() As FotoList, ByVal Categoria As String, ByVal PathImg As String)
        BeginUpdate()
        Items.Clear()
        For Each img As Image In _Immagini.Images
            img.Dispose()
        Next
        _Immagini.Images.Clear()
        If Lista IsNot Nothing Then
            Dim ordinata As New List(Of FotoList)(Lista)
            ' A stable sort: articles with the same position keep the caller's order.
            ordinata = ordinata.OrderBy(Function(x) x.Posizione).ToList
            For Each f As FotoList In ordinata
                Dim p As New Photo
                p.Title = f.Etichetta
                p.Description = f.Nome
                p.IDArt = f.IDArt
                p.IDDose = f.IDDose
                p.IndexArt = f.IndexArt
                p.PhotoPosition = f.Posizione
                ' with the system's separator (PathImg is AppPath's, with backslashes): Image.FromFile under
                ' Mono (libgdiplus) takes no backslash path
                p.PhotoPath = If(f.Path = "", "", Path.Combine(Path.Combine(Path.Combine(PathImg, Categoria), ThumbnailFolder), f.Path).Replace("\"c, Path.DirectorySeparatorChar))
                Dim item As New ListViewItem(p.Title)
                item.Tag = p
                item.ToolTipText = p.Description
                If p.PhotoPath <> "" AndAlso File.Exists(p.PhotoPath) Then
                    Try
                        Using src As Image = Image.FromFile(p.PhotoPath)
                            _Immagini.Images.Add(New Bitmap(src))
                        End Using
                        item.ImageIndex = _Immagini.Images.Count - 1
                    Catch ex As Exception
                    End Try
                End If
                Items.Add(item)
            Next
        End If
        EndUpdate()
    End Sub

    Protected Overrides Sub OnAfterLabelEdit(ByVal e As LabelEditEventArgs)
        MyBase.OnAfterLabelEdit(e)
        If e.CancelEdit Or e.Label Is Nothing Then Exit Sub
        Dim p As Photo = TryCast(Items(e.Item).Tag, Photo)
        If p Is Nothing Then Exit Sub
        p.Title = e.Label
        RaiseEvent PhotoMetadataChanged(Me, New PhotoMetadataChangedEventArgs(p))
    End Sub

    Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)
        MyBase.OnItemDrag(e)
        If Not _AllowDropDisabilita And AllowDrop Then DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Protected Overrides Sub OnDragOver(ByVal e As DragEventArgs)
        If Not _AllowDropDisabilita And e.Data.GetDataPresent(GetType(ListViewItem)) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
        MyBase.OnDragOver(e)
    End Sub

    ''' <summary>
    ''' Moves the dragged item to the place of the item it is dropped on (the end when dropped on
    ''' no item) and numbers every PhotoPosition anew from 0 in list order.
    ''' </summary>
    Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
        If Not _AllowDropDisabilita And e.Data.GetDataPresent(GetType(ListViewItem)) Then
            Dim item As ListViewItem = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)
            Dim pt As Point = PointToClient(New Point(e.X, e.Y))
            Dim target As ListViewItem = GetItemAt(pt.X, pt.Y)
            If item.ListView Is Me AndAlso target IsNot item Then
                Dim nuovo As Integer = If(target Is Nothing, Items.Count - 1, target.Index)
                Items.Remove(item)
                Items.Insert(Math.Min(nuovo, Items.Count), item)
                For i As Integer = 0 To Items.Count - 1
                    CType(Items(i).Tag, Photo).PhotoPosition = i
                Next
                _ModificaItems = True
            End If
        End If
        MyBase.OnDragDrop(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawListViewItemEventArgs)
        Dim r As Rectangle = e.Bounds
        If e.Item.Selected Then
            e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
        End If
        If e.Item.ImageIndex >= 0 And e.Item.ImageIndex < _Immagini.Images.Count Then
            Dim img As Image = _Immagini.Images(e.Item.ImageIndex)
            e.Graphics.DrawImage(img, r.X + (r.Width - img.Width) \ 2, r.Y + 2)
        End If
        Dim testo As New Rectangle(r.X, r.Y + ThumbnailSize.Large + 2, r.Width, Math.Max(0, r.Height - ThumbnailSize.Large - 2))
        TextRenderer.DrawText(e.Graphics, e.Item.Text, Font, testo, If(e.Item.Selected, SystemColors.HighlightText, ForeColor), _
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.Top Or TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
        MyBase.OnDrawItem(e)
    End Sub
End Class
