' Draws a calendar tile on PictureBox1 showing today's day number with a grey drop shadow, the
' weekday name above it and the month name near the bottom, all in Italian. On Load, carica_Giorno
' fills the three text fields and works out their positions. It puts each text into Label1, Label2
' or Label3 with the matching font and centres it horizontally using that label's width. The Paint
' handler then only reads these shared fields, so the tile shows the date as it was when the
' control loaded and does not change after midnight.
Imports System.Drawing.Drawing2D
Public Class Calenda
    Inherits System.Windows.Forms.UserControl

    Dim TestoGiorno As String

    Dim TestoMese As String

    Dim TestoGSetti As String

    Private posXD As Integer

    Private PosYD As Integer

    ''' <summary>
    ''' The day font is shared by the shadow and main passes and is also given to Label1, so the
    ''' measured width matches the drawn text.
    ''' </summary>
    Private FontGiorno As New System.Drawing.Font("Arial", 48, FontStyle.Regular, GraphicsUnit.Point)
    Private ForeColorGiorno As Color = Color.Black

    Private ForeColorGiornoShadow As Color = Color.LightGray

    Private posXM As Integer

    Private PosYM As Integer

    Private FontMese As New System.Drawing.Font("Arial", 12, FontStyle.Regular, GraphicsUnit.Point)
    Private ForeColorMese As Color = Color.Black

    Private posXGS As Integer

    Private PosYGS As Integer

    Private FontGSetti As New System.Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
    Private ForeColorGsetti As Color = Color.White

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint


        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' The shadow is drawn first and 3 pixels right and down, so the black number painted next
        ' covers it except at the lower-right edge.
        Using brushShadow As New System.Drawing.SolidBrush(ForeColorGiornoShadow)
            e.Graphics.DrawString(TestoGiorno, FontGiorno, brushShadow, CSng(posXD + 3), CSng(PosYD + 3), StringFormat.GenericDefault)
        End Using
        Using brushGiorno As New System.Drawing.SolidBrush(ForeColorGiorno)
            e.Graphics.DrawString(TestoGiorno, FontGiorno, brushGiorno, CSng(posXD), CSng(PosYD), StringFormat.GenericDefault)
        End Using


        Using brushMese As New System.Drawing.SolidBrush(ForeColorMese)
            e.Graphics.DrawString(TestoMese, FontMese, brushMese, CSng(posXM), CSng(PosYM), StringFormat.GenericDefault)
        End Using

        Using brushGSetti As New System.Drawing.SolidBrush(ForeColorGsetti)
            e.Graphics.DrawString(TestoGSetti, FontGSetti, brushGSetti, CSng(posXGS), CSng(PosYGS), StringFormat.GenericDefault)
        End Using

    End Sub

    Private Sub Calenda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        carica_Giorno()
    End Sub

    Private Sub carica_Giorno()
        Label1.Font = FontGiorno
        ' The Integer day is converted implicitly to a string with no padding, so day 5 shows as
        ' "5".
        TestoGiorno = Date.Today.Day
        Label1.Text = TestoGiorno
        ' Dividing by 2# gives a Double that is rounded on assignment to Integer. With Me.Width
        ' 200 and Label1.Width 60, posXD = 70 + 3 = 73, and the shadow lands at 76,58. The extra 3
        ' offsets the number to the right of centre.
        posXD = (Me.Width - Label1.Width) / 2# + 3
        PosYD = 55

        Label2.Font = FontMese
        ' Month runs 1 to 12, so subtracting 1 gives the 0 to 11 index used by the cases below.
        Dim xx As Integer = Date.Today.Month - 1

        Select Case xx
            Case 0 : TestoMese = "Gennaio"
            Case 1 : TestoMese = "Febbraio"
            Case 2 : TestoMese = "Marzo"
            Case 3 : TestoMese = "Aprile"
            Case 4 : TestoMese = "Maggio"
            Case 5 : TestoMese = "Giugno"
            Case 6 : TestoMese = "Luglio"
            Case 7 : TestoMese = "Agosto"
            Case 8 : TestoMese = "Settembre"
            Case 9 : TestoMese = "Ottobre"
            Case 10 : TestoMese = "Novembre"
            Case 11 : TestoMese = "Dicembre"
        End Select

        Label2.Text = TestoMese
        posXM = (Me.Width - Label2.Width) / 2#
        ' Anchors the month name 5 pixels above the bottom edge, so it moves with the control's
        ' height, unlike the fixed 30 and 55 used for the other two texts.
        PosYM = Me.Height - Label2.Height - 5

        Label3.Font = FontGSetti

        ' DayOfWeek numbers Sunday as 0, so "Domenica" is matched by Case 0 even though it is
        ' listed last.
        Select Case DateTime.Today.DayOfWeek
            Case 1 : TestoGSetti = "Lunedì"
            Case 2 : TestoGSetti = "Martedì"
            Case 3 : TestoGSetti = "Mercoledì"
            Case 4 : TestoGSetti = "Giovedì"
            Case 5 : TestoGSetti = "Venerdì"
            Case 6 : TestoGSetti = "Sabato"
            Case 0 : TestoGSetti = "Domenica"
        End Select
        Label3.Text = TestoGSetti

        posXGS = (Me.Width - Label3.Width) / 2#
        PosYGS = 30
    End Sub



End Class
