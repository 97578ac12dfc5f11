' PostIt is a user control that shows a sticky-note image with text drawn over it at a slant, and
' lets the user edit, recolour, drag and close the note. Load builds a picture box that fills the
' control, with a hidden multiline text box on top of it. A double-click shows the text box and a
' check picture, and clicking the check hides both again and raises TestoChange. Paint draws the
' text box lines rotated, wrapping long lines with returnSubString, and uses a desktop capture as
' background to fake transparency. Dragging sets _DragInCorso in DragLeave, and LocationChanged
' and the host-called DropPost then read it.
Imports System.Drawing
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Drawing.Text
Imports System.Runtime.InteropServices


Public Class PostIt
    ''' <summary>
    ''' Each CreateFont call replaces this collection; keeping it in a field rather than a local
    ''' keeps the collection behind FontPT referenced while the font is in use.
    ''' </summary>
    Private pfc As New PrivateFontCollection
    ''' <summary>
    ''' Shared by all instances, and each Load overwrites it with the family it has just loaded.
    ''' </summary>
    Private Shared NewFont_FF As FontFamily
    Private FontPT As Font

    ''' <summary>
    ''' Lines longer than this are split by returnSubString in Paint; it is also the 1-based start
    ''' position for its space searches.
    ''' </summary>
    Private Const NUMEROCHAR_RIGA As Int16 = 25
    Private Const FONTSIZE As Double = 14
    ''' <summary>
    ''' Pixel offsets of the edit box, reused by Paint so the painted text starts where the edit box
    ''' sits.
    ''' </summary>
    Private Const POSTXTX As Int32 = 7
    Private Const POSTXTY As Int32 = 40

    Private PBox As PictureBox
    Private TBox As New TextBox
    Private ImgPostIt As Image
    ''' <summary>
    ''' Ensures the desktop capture used as background is taken only once, on the first paint.
    ''' </summary>
    Public sfondato As Boolean = False
    Dim _Txt As String = ""

    Public Event TestoChange(ByVal sender As Object, ByVal Testo As String, ByVal e As System.EventArgs)
    Public Event Chiudi(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ChangeStyle(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ChangePosition(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event DropPostit(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)


    Enum EnuTypePostIt As Int32
        None = 0
        Red = 1
        Bleu = 2
        Yellow = 3
        Green = 4
        Silver = 5
    End Enum
    ''' <summary>
    ''' Set by DragLeave, cleared by LocationChanged and checked by DropPost.
    ''' </summary>
    Dim _DragInCorso As Boolean = False
    ''' <summary>
    ''' Silver has no image of its own and falls to the default image, like None.
    ''' </summary>
    Dim _PostItStyle As EnuTypePostIt = EnuTypePostIt.None

    ''' <summary>
    ''' The setter only stores the value: the image is chosen in Load, so a change made after Load
    ''' shows only once CambiaPostItStyle runs, which happens only from the menu.
    ''' </summary>
    Public Property PostItStyle() As EnuTypePostIt
        Get
            Return _PostItStyle
        End Get
        Set(ByVal value As EnuTypePostIt)
            _PostItStyle = value
        End Set
    End Property

    Public Overrides Property Text() As String
        Get
            Return _Txt
        End Get
        Set(ByVal value As String)
            ' Text typed into the box is not copied back here, so edits reach the host through
            ' TestoChange rather than through this getter.
            _Txt = value
            TBox.Text = _Txt

        End Set
    End Property

    ''' <summary>
    ''' A drag that starts here and leaves the control's bounds marks a move in progress.
    ''' </summary>
    Private Sub PostIt_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DragLeave
        _DragInCorso = True
    End Sub
    Private Sub PostIt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The TTF file under AppLocal must exist, or AddFontFile throws before any child control
        ' is created.
        Me.FontPT = CreateFont(AppLocal & "\orologio\FRHND591.TTF", FontStyle.Regular, FONTSIZE, GraphicsUnit.Point)
        Select Case Me._PostItStyle
            Case EnuTypePostIt.Green
                ImgPostIt = My.Resources.theoriginal3green
            Case EnuTypePostIt.Bleu
                ImgPostIt = My.Resources.theoriginal3blue
            Case EnuTypePostIt.Red

                ImgPostIt = My.Resources.theoriginal3red
            Case EnuTypePostIt.Yellow
                ImgPostIt = My.Resources.theoriginal3yellow
            Case Else
                ImgPostIt = My.Resources.theoriginal3
        End Select

        ' Every handler is attached to the picture box, since it covers the whole control and
        ' receives all the mouse input.
        PBox = New PictureBox
        With PBox
            .Name = "PicBox"
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
            .Image = ImgPostIt

            AddHandler .DoubleClick, AddressOf PicBox_DoubleClick
            AddHandler .Paint, AddressOf PicBox_Paint
            AddHandler .MouseMove, AddressOf PicBox_MouseMove
            AddHandler .MouseClick, AddressOf MouseClick
            AddHandler .MouseLeave, AddressOf MouseLeave


        End With
        Me.Controls.Add(PBox)
        With TBox
            .Name = "TextBox0"
            .Top = Me.POSTXTY
            .Left = Me.POSTXTX
            .Font = Me.FontPT
            .Text = _Txt
            .BorderStyle = BorderStyle.Fixed3D

            .Multiline = True
            ' The edit box has a fixed size and stays hidden until a double-click.
            .Height = 108
            .Width = 187
            .Visible = False
            .Enabled = True
            .AcceptsReturn = False
            .TextAlign = HorizontalAlignment.Center
            ' The pale yellow background is the same for every style.
            .BackColor = Color.FromArgb(245, 240, 157)
            .BringToFront()
            .ForeColor = Color.Black
        End With
        PBox.Controls.Add(TBox)
    End Sub
    ''' <summary>
    ''' Loads the file into a new private collection and builds the font from its first family.
    ''' </summary>
    Private Function CreateFont(ByVal name As String, ByVal style As FontStyle, _
                            ByVal size As Single, ByVal unit As GraphicsUnit) As Font
        pfc = New PrivateFontCollection()
        pfc.AddFontFile(name)
        NewFont_FF = pfc.Families(0)
        Return New Font(NewFont_FF, size, style, unit)
    End Function
    ''' <summary>
    ''' The check picture is created once and named "PicOk", so later double-clicks only show it
    ''' again.
    ''' </summary>
    Private Sub PicBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TBox.Visible = True
        If PBox.Controls.ContainsKey("PicOk") Then
            PBox.Controls("PicOk").Visible = True
            PBox.Refresh()
            TBox.Focus()
            Exit Sub
        End If
        Dim ImgOk As Image = My.Resources.check2

        Dim picOk As New PictureBox
        With picOk
            .Image = ImgOk
            ' Placed 20 px above the bottom edge; for example, Height 200 and a 32 px image give
            ' Top 148.
            .Top = Me.Height - ImgOk.Height - 20
            .Left = 25
            .Name = "PicOk"
            .Visible = True
            AddHandler picOk.Click, AddressOf picOk_Click
            .Show()
        End With
        PBox.Controls.Add(picOk)
        PBox.Refresh()
        TBox.Focus()
    End Sub
    Private Sub PicBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' On the first paint, the desktop area under the control (shifted 2 px) is captured 3 px
        ' larger and set as background.
        If Me.sfondato = False Then
            Me.sfondato = True
            Dim pOrigine As Point = Me.Parent.PointToScreen(Me.Location)
            Dim rettangolo As Rectangle = New Rectangle((pOrigine.X) + 2, (pOrigine.Y) + 2, Me.Width, Me.Height)
            Dim ScreenShot As New ScreenShot.ScreenCapture
            Dim bmp As Bitmap = ScreenShot.CaptureDeskTopRectangle(rettangolo, rettangolo.Width + 3, rettangolo.Height + 3)
            Me.BackgroundImage = bmp
        End If

        ' Drawn from the text box lines rather than _Txt, so current edits show even while the box
        ' is hidden.
        Dim Linee() As String = Me.TBox.Lines

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' Every following DrawString is rotated 7 degrees counterclockwise about the picture box
        ' origin.
        e.Graphics.RotateTransform(-7)
        Dim iSpazioRigo As Int16 = 0
        Dim i As Int16
        Dim pennello As New SolidBrush(Me.ForeColor)
        For i = 0 To Linee.Length - 1
            If Linee(i).Length > Me.NUMEROCHAR_RIGA Then
                Dim DivStrings() As String = returnSubString(Linee(i))
                If Not DivStrings Is Nothing Then
                    Dim k As Int16
                    For k = 0 To DivStrings.Length - 1
                        e.Graphics.DrawString(DivStrings(k), Me.FontPT, pennello, Me.POSTXTX, Me.POSTXTY + 20 * i + iSpazioRigo, StringFormat.GenericDefault)
                        If k < DivStrings.Length - 1 Then iSpazioRigo += 20
                    Next
                End If
            Else
                ' TBox.Left and Top equal POSTXTX and POSTXTY as set in Load.
                e.Graphics.DrawString(Linee(i), Me.FontPT, pennello, Me.TBox.Left, Me.TBox.Top + 20 * i + iSpazioRigo, StringFormat.GenericDefault)
            End If
        Next
        pennello.Dispose()

        Exit Sub

    End Sub
    Private Sub MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The menu opens at the click point relative to the picture box.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(sender, e.X, e.Y)
        End If

    End Sub
    Private Sub PicBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Forwarded so that a left-button drag over the picture box starts the move.
        PostIt_MouseMove(Me, e)
        ' The picture box fills the control, so its Left and Top are 0 and the close panel shows
        ' for x strictly between 0 and 40 and y strictly between 0 and 20.
        If e.X > sender.left And _
            e.X < sender.left + (Me.POSTXTY) And _
            e.Y > sender.top And _
            e.Y < sender.top + 20 Then
            Me.CustomPanel1.Visible = True
        Else
            Me.CustomPanel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each segment ends at the first space at or after position 25. If that space lies beyond 25,
    ''' the search restarts at position 15. For a 30-character line with spaces at 20 and 28, InStr
    ''' gives 28, then 20, so the first segment is 20 chars including the space. The remaining 10
    ''' chars have no position 25, InStr returns 0, and they become the last segment.
    ''' </summary>
    Private Function returnSubString(ByVal stringa As String) As String()
        Dim NumSubStrings As Int16 = 0
        Dim NumChar As Int16
        Dim indice As Int16 = 0
        Dim strBuffer As String = stringa
        Dim StrToFind As String = " "
        ' At most 21 passes; the array is trimmed with ReDim Preserve before returning.
        Dim Strings(20) As String
        Dim Wcounter As Int16
        For Wcounter = 0 To 20
            If InStr(Me.NUMEROCHAR_RIGA, strBuffer, StrToFind) > 0 Then
                NumChar = InStr(Me.NUMEROCHAR_RIGA, strBuffer, StrToFind)
                If NumChar > Me.NUMEROCHAR_RIGA Then NumChar = InStr(Me.NUMEROCHAR_RIGA - 10, strBuffer, StrToFind)
                If Wcounter = 0 Then
                    ' On the first pass strBuffer still equals stringa, so both branches take the
                    ' same prefix.
                    Strings(NumSubStrings) = stringa.Substring(0, NumChar)
                Else
                    Strings(NumSubStrings) = strBuffer.Substring(0, NumChar)
                End If
    
                strBuffer = strBuffer.Substring(NumChar)
                NumSubStrings += 1
            ElseIf strBuffer.Length > Me.NUMEROCHAR_RIGA Then
                NumChar = InStr(Me.NUMEROCHAR_RIGA - 10, strBuffer, StrToFind)
                ' With no space from position 15 on, the line is cut hard at 25 characters.
                If NumChar = 0 Then NumChar = Me.NUMEROCHAR_RIGA
                Strings(NumSubStrings) = strBuffer.Substring(0, NumChar)
                strBuffer = strBuffer.Substring(NumChar)
                NumSubStrings += 1
            Else
                Strings(NumSubStrings) = strBuffer
                If NumSubStrings >= 0 Then
                    ReDim Preserve Strings(NumSubStrings)
                End If
                Return (Strings)
            End If
        Next
        If NumSubStrings > 0 Then
            ReDim Preserve Strings(NumSubStrings)
            Return (Strings)
        End If
        ' Reached only when no pass produced a segment; Paint then draws nothing for that line.
        Return Nothing

    End Function
    Private Sub picOk_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Repainting after hiding the box makes the painted text replace the edit box.
        sender.visible = False
        TBox.Visible = False
        PBox.Refresh()

        RaiseEvent TestoChange(Me, TBox.Text, e)


    End Sub
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub PostIt_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' The flag is cleared so that only the first location change after a drag raises
        ' ChangePosition.
        If Me._DragInCorso = True Then
            Me._DragInCorso = False
            RaiseEvent ChangePosition(sender, e)
        End If


    End Sub
    ''' <summary>
    ''' Meant to be called by the host on drop. sender is the note being moved, and its parent must
    ''' be a Form. The drop point in DragEventArgs is in screen coordinates, and the desktop under
    ''' it is captured before the note moves.
    ''' </summary>
    Public Sub DropPost(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        If Me._DragInCorso = False Then
            Exit Sub
        End If
        Dim picBox As Control = CType(sender, Control)
        Dim frmDest As Windows.Forms.Form = picBox.Parent
        Dim oRect As New Rectangle(e.X, e.Y, picBox.Width, picBox.Height)
        Dim ScreenShot As New ScreenShot.ScreenCapture
        Dim bmp As Bitmap = ScreenShot.CaptureDeskTopRectangle(oRect, oRect.Width + 3, oRect.Height + 3)
        picBox.BringToFront()
        picBox.Location = frmDest.PointToClient(New Point(e.X, e.Y))
        picBox.Location = New Point(picBox.Location.X, picBox.Location.Y)
        picBox.Visible = True
        Dim iContaPostit As Int16 = 0
        ' Overlap is tested in screen coordinates. An overlap keeps the captured background and
        ' returns early, so DropPostit is not raised in that case.
        For Each ctr As Control In frmDest.Controls
            If TypeOf ctr Is PostIt Then
                iContaPostit += 1
                If ctr IsNot picBox Then
                    Dim rTemp As Rectangle = New Rectangle(ctr.Left, ctr.Top, ctr.Width, ctr.Height)
                    If oRect.IntersectsWith(frmDest.RectangleToScreen(rTemp)) Then
                        picBox.BackgroundImage = bmp
                        Exit Sub
                    Else
                        picBox.BackgroundImage = Nothing
                    End If
                End If
            End If
        Next
        ' When this is the only note on the form, the background is cleared.
        If iContaPostit = 1 Then
            picBox.BackgroundImage = Nothing
        End If
        RaiseEvent DropPostit(sender, e)
    End Sub

    Private Sub PostIt_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' DoDragDrop blocks until the drop ends, passing the control itself as the drag data.
            CType(sender, PostIt).DoDragDrop(sender, DragDropEffects.Move)
        End If
    End Sub
    Private Sub CustomPanel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomPanel1.Click

        ' The control does not remove itself; the host must handle Chiudi.
        RaiseEvent Chiudi(Me, Nothing)

    End Sub

    Private Sub CustomPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CustomPanel1.Paint
        Using fontX As New Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
            ' Drawing the X twice, 1 px apart in a light then a dark colour, gives a shadowed
            ' glyph.
            e.Graphics.DrawString("X", fontX, Brushes.AliceBlue, 10, 0)
            e.Graphics.DrawString("X", fontX, Brushes.DarkGreen, 11, 1)
        End Using
    End Sub

    Private Function ReturnNumber(ByVal NomePostit As String) As Integer
        ' A name shorter than six characters throws ArgumentOutOfRangeException, and non-numeric
        ' text makes CInt throw InvalidCastException.
        Return CInt(NomePostit.Substring(0, 6))
    End Function

    ''' <summary>
    ''' Each colour item stores the style and reapplies it at once.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        _PostItStyle = EnuTypePostIt.Red
        CambiaPostItStyle()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        _PostItStyle = EnuTypePostIt.Yellow
        CambiaPostItStyle()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        _PostItStyle = EnuTypePostIt.Green
        CambiaPostItStyle()

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        _PostItStyle = EnuTypePostIt.Bleu
        CambiaPostItStyle()

    End Sub


    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        _PostItStyle = EnuTypePostIt.None
        CambiaPostItStyle()

    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        RaiseEvent Chiudi(Me, Nothing)

    End Sub
    ''' <summary>
    ''' Uses the same mapping as Load but needs PBox, so it works only after Load. ChangeStyle lets
    ''' the host react to the new style.
    ''' </summary>
    Private Sub CambiaPostItStyle()

        Select Case Me._PostItStyle
            Case EnuTypePostIt.Green
                ImgPostIt = My.Resources.theoriginal3green
            Case EnuTypePostIt.Bleu
                ImgPostIt = My.Resources.theoriginal3blue
            Case EnuTypePostIt.Red

                ImgPostIt = My.Resources.theoriginal3red
            Case EnuTypePostIt.Yellow
                ImgPostIt = My.Resources.theoriginal3yellow
            Case Else
                ImgPostIt = My.Resources.theoriginal3
        End Select
        PBox.Image = ImgPostIt
        RaiseEvent ChangeStyle(Me, Nothing)

    End Sub
End Class
