''' <summary>
''' One day cell of the agenda: a caption (TextTestata) over a panel with the day's icon, a bold
''' heading and a note. The members are those of CtrlSingleDaySettimana.
''' </summary>
Public Class CtrlSingleDay
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Values run from 0 (Nessuna) upward by one. The Icona setter turns each value into a picture
    ''' through ImmagineIcona, and Sveglia and Timer get the same image.
    ''' </summary>
    Public Enum EnuIcona As Integer
        Nessuna = 0
        Note
        Sveglia
        Agenda
        Allarme
        Appuntamento
        Bozza
        Idea
        Pubblicita
        Task
        Scrivi
        Mail
        Timer
        stampante
        Valigetta
        Caffe
        Vedocrediti
        Sms
        Telescopio
        Soldi
        bersaglio
        Telefono
        Bollato
    End Enum

    ''' <summary>
    ''' TestataColor hands this pair out by value, so a read gives a copy and the caption changes
    ''' only when a whole pair is assigned back.
    ''' </summary>
    Public Structure StrColor
        Public ColorLeft As Color
        Public ColorRight As Color
    End Structure

    ''' <summary>
    ''' Data, Count and Oggetti only keep these values. Nothing in this control draws them or
    ''' changes its layout by them. _Oggetti starts as Nothing.
    ''' </summary>
    Private _data As Date
    Private _righe As Short = 0
    Private _Oggetti() As String
    Private _Icona As EnuIcona = EnuIcona.Nessuna
    ''' <summary>
    ''' The sender is always the cell. The MouseEventArgs are passed on unchanged, so the location
    ''' is relative to the child that was pressed, not to the cell.
    ''' </summary>
    Public Event MouseDownControl(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    Public Sub New()
        InitializeComponent()
        ' A press anywhere on the cell reaches the page as one event of the cell.
        For Each c As Control In New Control() {PaneCaption1, CustomPanel1, PictureBox1, LabGrassetto, LabNormale}
            AddHandler c.MouseDown, AddressOf Parte_MouseDown
        Next
    End Sub

    ''' <summary>
    ''' Shared by the five children wired in New. This is how the event can say which day was
    ''' pressed, whatever part of the cell took the click.
    ''' </summary>
    Private Sub Parte_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseDownControl(Me, e)
    End Sub

    ''' <summary>
    ''' Covers presses on the cell's own surface outside the children. A press on a child goes only
    ''' through Parte_MouseDown, so each press raises the event once.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        RaiseEvent MouseDownControl(Me, e)
    End Sub

    Public Property Oggetti() As String()
        Get
            ' Arrays are reference types, so callers get the same array that was set, and changing
            ' its items changes the cell's list.
            Return _Oggetti
        End Get
        Set(ByVal value As String())
            _Oggetti = value
        End Set
    End Property
    Public Property Data() As Date
        Get
            Return _data
        End Get
        Set(ByVal value As Date)
            _data = value
        End Set
    End Property
    Public Property Count() As Short
        Get
            Return _righe
        End Get
        Set(ByVal value As Short)
            _righe = value
        End Set
    End Property
    ''' <summary>
    ''' These properties keep no field of their own. They read and write the child controls
    ''' directly, so a getter always shows what is on screen.
    ''' </summary>
    Public Property TextTestata() As String
        Get
            Return PaneCaption1.Text
        End Get
        Set(ByVal value As String)
            PaneCaption1.Text = value
        End Set
    End Property
    Public Property TextGrassetto() As String
        Get
            Return LabGrassetto.Text
        End Get
        Set(ByVal value As String)
            LabGrassetto.Text = value
        End Set
    End Property
    Public Property TextNormale() As String
        Get
            Return LabNormale.Text
        End Get
        Set(ByVal value As String)
            LabNormale.Text = value
        End Set
    End Property
    Public Property TestataVisibile() As Boolean
        Get
            Return PaneCaption1.Visible
        End Get
        Set(ByVal value As Boolean)
            PaneCaption1.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' These properties set the two ends of CustomPanel1's fill. Whether the ends blend depends on
    ''' the panel's GradientMode, and a solid fill is drawn when the two colours are equal.
    ''' </summary>
    Public Property ColorLeft() As Color
        Get
            Return CustomPanel1.BackColor
        End Get
        Set(ByVal value As Color)
            CustomPanel1.BackColor = value
        End Set
    End Property
    Public Property ColorRight() As Color
        Get
            Return CustomPanel1.BackColor2
        End Get
        Set(ByVal value As Color)
            CustomPanel1.BackColor2 = value
        End Set
    End Property
    ''' <summary>
    ''' Drawn only when the panel's BorderStyle is not None.
    ''' </summary>
    Public Property ColorBorder() As Color
        Get
            Return CustomPanel1.BorderColor
        End Get
        Set(ByVal value As Color)
            CustomPanel1.BorderColor = value
        End Set
    End Property
    ''' <summary>
    ''' Left maps to the caption's inactive high gradient colour, and right to the low one.
    ''' </summary>
    Public Property TestataColor() As StrColor
        Get
            Dim str As StrColor
            str.ColorLeft = PaneCaption1.InactiveGradientHighColor
            str.ColorRight = PaneCaption1.InactiveGradientLowColor
            Return str
        End Get
        Set(ByVal value As StrColor)
            PaneCaption1.InactiveGradientHighColor = value.ColorLeft
            PaneCaption1.InactiveGradientLowColor = value.ColorRight
        End Set
    End Property
    Public Property Icona() As EnuIcona
        Get
            Return _Icona
        End Get
        Set(ByVal value As EnuIcona)
            ' The enum value is stored before the picture is set, and the getter returns this
            ' stored value rather than reading it back from the image.
            _Icona = value
            PictureBox1.BackgroundImage = ImmagineIcona(value)
        End Set
    End Property

    ''' <summary>
    ''' The picture of each icon, from the agenda's resources (the same ones CtrlOra shows).
    ''' </summary>
    Private Shared Function ImmagineIcona(ByVal value As EnuIcona) As Image
        ' Entries that end in ToBitmap take an icon resource and build a new Bitmap from it. The
        ' other entries return the image resource directly.
        Select Case value
            Case EnuIcona.Note : Return My.Resources.CaleRes.document_dirty
            Case EnuIcona.Sveglia : Return My.Resources.CaleRes.alarmclock
            Case EnuIcona.Agenda : Return My.Resources.CaleRes.calendar.ToBitmap
            Case EnuIcona.Allarme : Return My.Resources.CaleRes.bell.ToBitmap
            Case EnuIcona.Appuntamento : Return My.Resources.CaleRes.contract1
            Case EnuIcona.Bozza : Return My.Resources.CaleRes._0685.ToBitmap
            Case EnuIcona.Idea : Return My.Resources.CaleRes.lightbulb_on
            Case EnuIcona.Pubblicita : Return My.Resources.CaleRes.megaphone1
            Case EnuIcona.Task : Return My.Resources.CaleRes.StikyNot_exe_I0064_0409.ToBitmap
            Case EnuIcona.Scrivi : Return My.Resources.CaleRes.pen_blue
            Case EnuIcona.Mail : Return My.Resources.CaleRes.mail
            Case EnuIcona.Timer : Return My.Resources.CaleRes.alarmclock
            Case EnuIcona.stampante : Return My.Resources.CaleRes._0621.ToBitmap
            Case EnuIcona.Valigetta : Return My.Resources.CaleRes.briefcase
            Case EnuIcona.Caffe : Return My.Resources.CaleRes.cup
            Case EnuIcona.Vedocrediti : Return My.Resources.CaleRes.security_agent
            Case EnuIcona.Sms : Return My.Resources.CaleRes.messages
            Case EnuIcona.Telescopio : Return My.Resources.CaleRes.telescope
            Case EnuIcona.Soldi : Return My.Resources.CaleRes.money2
            Case EnuIcona.bersaglio : Return My.Resources.CaleRes.target
            Case EnuIcona.Telefono : Return My.Resources.CaleRes.telephone
            Case EnuIcona.Bollato : Return My.Resources.CaleRes.rubberstamp
            ' Covers Nessuna and any integer cast to EnuIcona that is not listed, so the picture
            ' is cleared rather than left as it was.
            Case Else : Return Nothing
        End Select
    End Function
End Class
