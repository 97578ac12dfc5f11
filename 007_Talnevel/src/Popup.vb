''' <summary>
''' A borderless window that shows a control (such as CustomTooltip) just below its parent
''' control, lined up with the parent's left or right edge (HorizontalPlacement). It fades in over
''' AnimationSpeed milliseconds (0 shows it at once) and closes when it loses focus or is clicked.
''' </summary>
Public Class Popup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left puts the popup's left edge on the parent's left edge. Right puts the popup's right edge
    ''' on the parent's right edge.
    ''' </summary>
    Public Enum ePlacement As Integer
        Left = 0
        Right = 1
    End Enum

    ''' <summary>
    ''' This is the hosted control. The constructor places it at (0, 0) and wires its clicks, and
    ''' OnFormClosed unwires it and removes it from this form.
    ''' </summary>
    Private _Control As Control
    ''' <summary>
    ''' The parent's screen rectangle positions the popup in Show, and the parent's form becomes the
    ''' popup's owner.
    ''' </summary>
    Private _Parent As Control
    Private _HorizontalPlacement As ePlacement = ePlacement.Left
    Private _AnimationSpeed As Integer = 150
    Private _ShowShadow As Boolean = True
    ''' <summary>
    ''' The timer drives the fade-in. Show sets its interval, and it stops at full opacity or when
    ''' the popup closes.
    ''' </summary>
    Private WithEvents _Timer As New Timer

    Public Sub New(ByVal control As Control, ByVal parent As Control)
        _Control = control
        _Parent = parent
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.Manual
        Me.TopMost = True
        Me.ClientSize = control.Size
        control.Location = New Point(0, 0)
        Me.Controls.Add(control)
        AddHandler control.Click, AddressOf Chiudi
        ' Only direct children are wired, so clicking a control nested deeper does not close the
        ' popup.
        For Each c As Control In control.Controls
            AddHandler c.Click, AddressOf Chiudi
        Next
    End Sub

    Public Property HorizontalPlacement() As ePlacement
        Get
            Return _HorizontalPlacement
        End Get
        Set(ByVal value As ePlacement)
            _HorizontalPlacement = value
        End Set
    End Property

    Public Property AnimationSpeed() As Integer
        Get
            Return _AnimationSpeed
        End Get
        Set(ByVal value As Integer)
            ' Negative values become 0, which Show treats as no fade.
            _AnimationSpeed = Math.Max(0, value)
        End Set
    End Property

    Public Property ShowShadow() As Boolean
        Get
            Return _ShowShadow
        End Get
        Set(ByVal value As Boolean)
            _ShowShadow = value
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            Const CS_DROPSHADOW As Integer = &H20000
            ' CreateParams is read when the window handle is created, so ShowShadow has to be set
            ' before the first Show.
            If _ShowShadow Then cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            Return cp
        End Get
    End Property

    Public Shadows Sub Show()
        Dim r As Rectangle = _Parent.RectangleToScreen(_Parent.ClientRectangle)
        ' For example, a parent whose right edge is at 500 and a popup 200 wide give x = 300.
        Dim x As Integer = If(_HorizontalPlacement = ePlacement.Right, r.Right - Width, r.Left)
        Dim schermo As Rectangle = Screen.FromControl(_Parent).WorkingArea
        ' This clamps x into the working area. With a right edge of 1920 and a popup 300 wide, x =
        ' 1800 becomes 1620.
        x = Math.Max(schermo.Left, Math.Min(x, schermo.Right - Width))
        Dim y As Integer = r.Bottom
        ' If the popup would run past the bottom of the working area, it opens above the parent
        ' instead, and its top is not clamped.
        If y + Height > schermo.Bottom Then y = r.Top - Height
        Me.Location = New Point(x, y)
        If _AnimationSpeed > 0 Then
            Me.Opacity = 0
            ' Each tick adds 0.1 opacity, so 10 ticks of speed\10 ms span about the whole speed.
            ' For example, 150 gives 15 ms per tick. Speeds under 10 still get a 1 ms interval.
            _Timer.Interval = Math.Max(1, _AnimationSpeed \ 10)
            _Timer.Start()
        End If
        MyBase.Show(_Parent.FindForm)
    End Sub

    Private Sub _Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
        ' Math.Min caps the accumulated 0.1 steps at exactly 1, so the stop test below is met.
        Me.Opacity = Math.Min(1, Me.Opacity + 0.1)
        If Me.Opacity >= 1 Then _Timer.Stop()
    End Sub

    Private Sub Chiudi(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Protected Overrides Sub OnDeactivate(ByVal e As EventArgs)
        MyBase.OnDeactivate(e)
        ' Clicking anywhere outside the popup deactivates it, and that closes it.
        Me.Close()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' Stopping the timer here keeps a pending tick from changing the opacity of a closed form.
        _Timer.Stop()
        ' The hosted control may be shown again in another popup: it is handed back, not disposed.
        RemoveHandler _Control.Click, AddressOf Chiudi
        For Each c As Control In _Control.Controls
            RemoveHandler c.Click, AddressOf Chiudi
        Next
        Me.Controls.Remove(_Control)
        MyBase.OnFormClosed(e)
    End Sub
End Class
