' Declares the controls and working state of a Windows Forms form, with the designer-generated
' constructor and Dispose. The fields cover a toolbar, panels, a list box, image lists, an
' open-file dialog and several rows of buttons. Two fixed arrays of buttons are paired with index
' arrays of the same size. There are Win32 declarations for reading and setting scroll bars, plus
' ListView message codes. The constructor only builds the controls, so the event handlers and the
' logic that fills these fields must be in other parts of the partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTouch
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to these controls;
    ''' assigning a new control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents BSottoCatRight As System.Windows.Forms.Button
    Friend WithEvents BSottoCat8 As System.Windows.Forms.Button
    Friend WithEvents BSottoCat7 As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton19 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton20 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ToolBar3 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton23 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton24 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton25 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton26 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton27 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton28 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton29 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton30 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton31 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton32 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabStato As System.Windows.Forms.Label
    Friend WithEvents LabQu As System.Windows.Forms.Label
    Friend WithEvents BSottoCatLeft As System.Windows.Forms.Button
    Friend WithEvents ImgCatego As System.Windows.Forms.ImageList
    Friend WithEvents CsButt01 As System.Windows.Forms.Button
    Friend WithEvents CsButt05 As System.Windows.Forms.Button
    Friend WithEvents CsButt04 As System.Windows.Forms.Button
    Friend WithEvents CsButt03 As System.Windows.Forms.Button
    Friend WithEvents CsButt02 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents CambiaImmagineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenImg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AcquisisciDaWebCamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton33 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanRistora As System.Windows.Forms.Panel
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolBarButton34 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton35 As System.Windows.Forms.ToolBarButton

    Private Catego As PanelCat
    Private MyArts As ArtVendita

    ''' <summary>
    ''' VB array bounds are upper indices, not lengths, so MCtrl and MIndexCatego each hold
    ''' CNumButtCat + 1 = 7 slots, indexed 0 to 6.
    ''' </summary>
    Private Const CNumButtCat As Short = 6 ' Numero di bottoni utilizzati per le categorie

    Private Const CNumSottoCatButton As Short = 8 ' Numero dei bottoni utilizzati per sotto categorie

    ''' <summary>
    ''' MCtrl and MIndexCatego share the same bound, so slot i in one can pair with slot i in the
    ''' other.
    ''' </summary>
    Private MCtrl(CNumButtCat) As Button

    Private MIndexCatego(CNumButtCat) As Short

    ''' <summary>
    ''' Sized like MCtrl with CNumSottoCatButton as the upper index, so MSTCtrl and MSTIndexCatego
    ''' each have 9 slots, indexed 0 to 8.
    ''' </summary>
    Private MSTCtrl(CNumSottoCatButton) As Button

    Private MSTIndexCatego(CNumSottoCatButton) As Short

    Private IndiceCatego As Short = 0

    Private IndexSt As Short = 0

    ''' <summary>
    ''' Field initializers run before the constructor body. The path is therefore built from AppPath
    ''' and the setting once per form instance, and it does not follow later changes to the setting.
    ''' </summary>
    Private PathImgTouch As String = AppPath & TouchForm.Default.PathImg
    Public TransazioneInCorso As Transazioni

    ''' <summary>
    ''' At class level, Dim declares a Private field.
    ''' </summary>
    Dim TastoMouse As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.Left
    Dim regcassa As New CLSRegCassa
    Private dragMove As Boolean = False

    Private ButtonCategoCurrent As Button
    Private ButtonSottoCategoCurrent As Button

    Private DocumentoInStampa As Boolean = False

    Private cuntaKinte As Integer = 0
    Private cuntaindex As Integer = 0
    Private UltimoTotale As Double

    Private DTEdicolaCollect As DataTable
    Private ARTICOLODROP As Boolean

    Private StampaFatturaDitron As Boolean

    Private keyStorno As Boolean = False

    ''' <summary>
    ''' SCROLLINFO is passed ByRef so the Windows call can write the range, page and position back
    ''' into the caller's structure.
    ''' </summary>
    Declare Function GetScrollInfo Lib "user32" (ByVal hWnd As IntPtr, ByVal n As Integer, ByRef lpScrollInfo As SCROLLINFO) As Integer
    Declare Function SetScrollInfo Lib "user32" (ByVal hWnd As IntPtr, ByVal n As Integer, ByRef lpcScrollInfo As SCROLLINFO, ByVal bool As Boolean) As Integer
    Declare Function ShowScrollBar Lib "user32.dll" (ByVal hwnd As Int32, ByVal wBar As Int32, ByVal bShow As Int32) As Int32

    Private Const SB_HORZ As Integer = 0
    Private Const SB_VERT As Integer = 1
    Private Const SIF_RANGE As Integer = &H1
    Private Const SIF_PAGE As Integer = &H2
    Private Const SIF_POS As Integer = &H4
    ''' <summary>
    ''' SIF_ALL combines the three flags, 1 Or 2 Or 4 = 7, so a single GetScrollInfo or
    ''' SetScrollInfo call covers range, page size and position together.
    ''' </summary>
    Private Const SIF_ALL As Integer = SIF_RANGE Or SIF_PAGE Or SIF_POS
    ''' <summary>
    ''' Win32 scroll request codes: 4 is sent when the thumb is released at a position, and 5 while
    ''' it is being dragged.
    ''' </summary>
    Private Const SB_THUMBPOSITION As Integer = 4
    Private Const SB_THUMBTRACK As Integer = 5

    ''' <summary>
    ''' 4149 is &amp;H1035, which is LVM_FIRST + 53, the ListView message that sets icon spacing.
    ''' </summary>
    Private Const LVM_SETICONSPACING As Integer = 4149

    ''' <summary>
    ''' cx has no declared type, and the / operator yields a Double. For example, a TCImgSize of 70
    ''' gives 70 * 34 / 35 = 68. The value is computed once, when the form is constructed.
    ''' </summary>
    Private cx = TouchForm.Default.TCImgSize * 34 / 35
    Private Const cy As Integer = 23

    '-----------------------------------------------------------------

    Private _ContaPizza As Integer = 0

    Private PosPrec As Integer = 0
    '-----------------------------------------------------------------

    Private Const LVM_FIRST As Int32 = &H1000

    ''' <summary>
    ''' 4096 + 40 = 4136. This ListView message returns how many items fit in the visible area.
    ''' </summary>
    Private Const LVM_GETCOUNTPERPAGE As Int32 = LVM_FIRST + 40

    Private _formati() As StrFormati

    Private _SuppleAdd() As StrSupplementi
    Private _suppleRem() As StrSupplementi
    Private FormatoAttivo As Boolean = False
    Private FormatoCorrente As StrFormati

    Private TRistoraSupplementocorrente() As Transazione.StrRistoraTransazione

    Private _TransazioneUltima As Transazione

    Private _MezzaPizza As Boolean = False       ' se ho la pizza a due gusti , lo memorizzo

    Private _AttendoAltraMezza As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates and places every designer control. Field initializers above have
    ''' already run by this point, so none of them can refer to these controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only on an explicit Dispose call and only when the designer
        ' created a container. The base call still runs on every path, so the form's own handle
        ' and resources are always released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
