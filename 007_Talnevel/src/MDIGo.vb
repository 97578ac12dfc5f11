''' <summary>
''' An MDI parent window that, on load, opens a FrmTraspare child nearly as large as itself with a
''' background image from CaricaSfondo. On every Paint it clears the sunken client-edge style from
''' its MdiClient. It also closes Splash when it loses activation. Its handlers number new child
''' windows through a shared counter, close all children, send the joined lines of a text file to
''' Dbase.EseguiComando, and enlarge or shrink PictureBox1 with the mouse.
''' </summary>
Public Class MDIGo

    ''' <summary>
    ''' Win32 index that selects the extended window style in GetWindowLong and SetWindowLong.
    ''' </summary>
    Const GWL_EXSTYLE = -20
    ''' <summary>
    ''' Extended-style bit for the sunken client-area border, the only bit cleared.
    ''' </summary>
    Const WS_EX_CLIENTEDGE = &H200

#Region "Dichiarazioni di API per RemoveMdiBorder()"
    Private Declare Auto Function SetWindowLong Lib "User32.Dll" _
        (ByVal hWnd As IntPtr, ByVal nIndex As Integer, _
        ByVal dwNewLong As Integer) As Integer

    Private Declare Auto Function GetWindowLong Lib "User32.Dll" _
        (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
#End Region

    ' Rimuove la linea di divisione tra la finestra MDI e gli eventuali
    ' elementi Dock però, così facendo, anche uno schermo intero non 
    ' riuscirà a mascherare completamente il titlebar.
    Private Sub RemoveMdiBorder()
        Dim objControl As System.Windows.Forms.Control
        Dim ret As Long
        ' The client edge is a Windows style, set through user32, which other systems (Mono) lack.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Exit Sub

        For Each objControl In Me.Controls
            If TypeOf objControl Is MdiClient Then
                ret = GetWindowLong(objControl.Handle, GWL_EXSTYLE)
                ' Masks out just that bit and keeps the others; for example, a style of &H300
                ' becomes &H100.
                ret = ret And Not WS_EX_CLIENTEDGE
                SetWindowLong(objControl.Handle, GWL_EXSTYLE, ret)
                ' A resize makes the MdiClient lay out and redraw again after its style has
                ' changed.
                objControl.Width = objControl.Width + 1
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only ever incremented, so titles keep counting up even after children are closed.
    ''' </summary>
    Public m_ChildFormNumber As Integer = 0

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Crea un form, imposta this come form parent 
        ' il numero del campo form viene aumentato di 1
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me
        ' Incremented before use, so the third new window is titled "Finestra 3".
        m_ChildFormNumber += 1
        ChildForm.Text = "Finestra " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MdiChildren returns an array, so closing forms does not disturb the loop.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub MDIGo_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub MDIGo_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        Splash.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        'qua dice non trasparente
        Me.DoubleBuffered = True
    End Sub
    Private Sub MDIGo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim MiaLista As New FrmTraspare
        Dim sfondo As Image
        With MiaLista
            .TopLevel = True
            ' Made an MDI child, so the position below is measured from the MDI client area.
            .MdiParent = Me
            .TopMost = True
            ' Sized five pixels smaller than this form's outer size.
            .Width = Me.Width - 5
            .Height = Me.Height - 5
            .Top = 0
            .Left = 0
            sfondo = .CaricaSfondo()
            .BackgroundImage = sfondo
            .Show()
        End With

    End Sub

    Private Sub CreaUtenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim stringa As String
        Dim v() As String = System.IO.File.ReadAllLines((DatiLocal & "stringa.txt"))
        stringa = ""
        ' Each line gets a leading space, so lines "A" and "B" give " A B".
        For a As Int16 = 0 To v.Length - 1
            stringa &= " " & v(a).ToString
        Next
        Dbase.EseguiComando(stringa)
    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As New Size
        ' Grows by 80 pixels each way, and MouseLeave subtracts the same 80.
        s.Width = Me.PictureBox1.Size.Width + 80
        s.Height = Me.PictureBox1.Size.Height + 80
        Me.PictureBox1.Size = s
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As New Size
        s.Width = Me.PictureBox1.Size.Width - 80
        s.Height = Me.PictureBox1.Size.Height - 80
        Me.PictureBox1.Size = s
    End Sub

    Private Sub MDIGo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        RemoveMdiBorder()
    End Sub
End Class
