Imports System.Drawing.Drawing2D
Public Class Orologio

#Region "DICHIARAZIONE VARIABILI"

    'Dichiarazione dei raggi delle lancette
    Private raggios As Integer = 45
    Private raggiom As Integer = 42
    Private raggioh As Integer = 27

    'Dichiarazione delle coordinate dei punti finali delle lancette
    Private puntoSecondi As Point
    Private puntoMinuti As Point
    Private puntoOre As Point

    'Dichiarazione delle coordinate del centro dell'orologio
    Private centrox As Integer = 59
    ''' <summary>
    ''' Centre and radii are fixed pixels for the 119x119 design size. The stretched image scales
    ''' with the control, but these values do not.
    ''' </summary>
    Private centroy As Integer = 58

    'Dichiarazione di alcuni parametri per il disegno dell'orologio
    Private centroEllisse As Integer = 0
    Private LatoQuadrante As Integer = 114

    Private _Color As Color = Color.White

    Private _Quadrante As EnuQuadranteStyle = EnuQuadranteStyle.Bleu

    ''' <summary>
    ''' Raised once per timer tick, after the hands have been repainted.
    ''' </summary>
    Public Event OrologioTick(ByVal sender As System.Object, ByVal e As System.EventArgs)

#End Region

#Region "Proprietà Pubbliche"

    'Proprieta pubiche *********************************

    Public Enum EnuQuadranteStyle As Integer
        Bleu = 0
        Black = 1
    End Enum

    ''' <summary>
    ''' Setting this does not call Colora or repaint, so the new value only shows on the next dial
    ''' switch.
    ''' </summary>
    Public Property TipoOrologio() As EnuQuadranteStyle
        Get
            Return _Quadrante
        End Get
        Set(ByVal Valore As EnuQuadranteStyle)
            _Quadrante = Valore
        End Set
    End Property

#End Region

#Region "Inizializzazione"

    'Procedura eseguita col caricamento del form
    Private Sub Orologio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'setta le proprieta del timer a 1 secondo
        Me.Timer1.Interval = 1000
        ' Ticks start only after Load, so the hands stay still until the control is loaded.
        Me.Timer1.Enabled = True
        'Avvio il timer dopo il caricamento della form

        'Inizializzazione delle coordinate delle lancette
        'Calcolo della coordinata in radianti del secondo iniziale

        Me.puntoSecondi = Me.CalcolaPunto(6 * Date.Now.Second - 90, Me.raggios)
        Me.puntoMinuti = Me.CalcolaPunto(6 * Date.Now.Minute - 90, Me.raggiom)

        ' Hour runs from 0 to 23, so afternoon hours wrap a full turn. For hour 15: 30*15-90 =
        ' 360, which is three o'clock.
        Me.puntoOre = Me.CalcolaPunto(30 * Date.Now.Hour - 90, Me.raggioh)
        ' The saved setting decides the dial here, so any TipoOrologio value the host set before
        ' Load is overwritten.
        If SetApp.Default.Oroblu = False Then
            Me._Quadrante = EnuQuadranteStyle.Black
        Else
            Me._Quadrante = EnuQuadranteStyle.Bleu
        End If
        Me.Colora()
        'Disegna l'orologio

    End Sub
    ''' <summary>
    ''' Only changes the image and the minute and hour hand colour. The caller must refresh.
    ''' </summary>
    Private Sub Colora()
        If Me._Quadrante = EnuQuadranteStyle.Bleu Then
            Me.PBClock.Image = My.Resources.Clock
            Me._Color = Color.DarkBlue
            Me._Color = Color.LightGray
        Else
            Me.PBClock.Image = My.Resources.Gloss_PNGClock
            Me._Color = Color.DarkBlue
        End If
    End Sub

#End Region

#Region "Avanzamento Orologio"

    'Procedura da eseguire ogni secondo
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'calcola le nuove coordinate delle lancette
        Me.puntoSecondi = Me.CalcolaPunto(6 * Date.Now.Second - 90, Me.raggios)
        Me.puntoMinuti = Me.CalcolaPunto(6 * Date.Now.Minute - 90, Me.raggiom)

        'in un periodo di un'ora la lancetta delle ore si sposta di 30d
        'e non di 6d come quella dei minuti.
        'Infatti compie 5 tacche in un'ora.
        Me.puntoOre = CalcolaPunto(CSng(30 * Date.Now.Hour + Date.Now.Minute / 2 - 90), Me.raggioh)

        'Rinfresca la form
        Me.PBClock.Refresh()


        'Solleva l'evento di fine Tick
        RaiseEvent OrologioTick(Me, e)

    End Sub

#End Region

#Region "Calcolo raggio"

    'Funzione per il calcolo dei punti che definiscono le lancette

    Private Function CalcolaPunto(ByVal angolo As Single, _
                                  ByVal raggio As Integer) As Point
        ' Degrees become radians here. The -90 in every caller puts 0 at twelve o'clock, and
        ' because screen Y grows downward, larger angles turn clockwise. For second 15: 6*15-90 =
        ' 0, so the point is (59+45, 58) = (104, 58), at three o'clock.
        angolo = angolo * Math.PI / 180
        Dim nuovoPunto As Point
        ' The Double result is rounded to a whole pixel when it is stored in the Point.
        nuovoPunto.X = raggio * Math.Cos(angolo) + Me.centrox
        nuovoPunto.Y = raggio * Math.Sin(angolo) + Me.centroy
        Return nuovoPunto
    End Function

#End Region

#Region "Disegno del componente"

    'PROCEDURE DI DISEGNO DEL COMPONENTE ***************************

    Private Sub PBClock_MouseClick(ByVal sender As System.Object, _
                                   ByVal e As System.Windows.Forms.MouseEventArgs) Handles PBClock.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip1.Show(CType(sender, Control), e.X, e.Y)
        End If
    End Sub

    Private Sub PBClock_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PBClock.Paint

        Dim g As Graphics
        g = e.Graphics

        Dim penSecondi As New Pen(Color.Red)
        penSecondi.Width = 1

        'Raffinamento grafico delle lancette
        Dim penMinuti As Pen
        penMinuti = New Pen(Me._Color)
        penMinuti.Width = 2

        Dim penOre As Pen
        penOre = New Pen(Me._Color)
        penOre.Width = 3

        ' The hour hand is drawn last, so it sits on top of the other two.
        g.DrawLine(penSecondi, Me.centrox, Me.centroy, Me.puntoSecondi.X, Me.puntoSecondi.Y)
        g.DrawLine(penMinuti, Me.centrox, Me.centroy, Me.puntoMinuti.X, Me.puntoMinuti.Y)
        g.DrawLine(penOre, Me.centrox, Me.centroy, Me.puntoOre.X, Me.puntoOre.Y)
        penSecondi.Dispose()
        penMinuti.Dispose()
        penOre.Dispose()


    End Sub

#End Region

    Private Sub BlueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueToolStripMenuItem.Click
        Me._Quadrante = EnuQuadranteStyle.Bleu
        Me.Colora()
        Me.Refresh()
        ' Saved at once, so the next Load restores this dial.
        SetApp.Default.Oroblu = True
        SetApp.Default.Save()
    End Sub

    Private Sub ProfessionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfessionalToolStripMenuItem.Click
        Me._Quadrante = EnuQuadranteStyle.Black
        Me.Colora()
        Me.PBClock.Refresh()
        SetApp.Default.Oroblu = False
        SetApp.Default.Save()
    End Sub

End Class
