<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListini
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListini))
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBar3 = New System.Windows.Forms.ToolBar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBarButton22
        '
        Me.ToolBarButton22.Name = "ToolBarButton22"
        Me.ToolBarButton22.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton21
        '
        Me.ToolBarButton21.ImageIndex = 24
        Me.ToolBarButton21.Name = "ToolBarButton21"
        Me.ToolBarButton21.Text = "    &Esci     "
        '
        'ToolBar3
        '
        Me.ToolBar3.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar3.AutoSize = False
        Me.ToolBar3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar3.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton21, Me.ToolBarButton22})
        Me.ToolBar3.ButtonSize = New System.Drawing.Size(76, 55)
        Me.ToolBar3.DropDownArrows = True
        Me.ToolBar3.ImageList = Me.ImageList1
        Me.ToolBar3.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.ShowToolTips = True
        Me.ToolBar3.Size = New System.Drawing.Size(340, 55)
        Me.ToolBar3.TabIndex = 27
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "0089.ico")
        Me.ImageList1.Images.SetKeyName(1, "Next-OS 13.ico")
        Me.ImageList1.Images.SetKeyName(2, "users_back.png")
        Me.ImageList1.Images.SetKeyName(3, "signpost.png")
        Me.ImageList1.Images.SetKeyName(4, "factory.png")
        Me.ImageList1.Images.SetKeyName(5, "home.png")
        Me.ImageList1.Images.SetKeyName(6, "chart.png")
        Me.ImageList1.Images.SetKeyName(7, "door.ico")
        Me.ImageList1.Images.SetKeyName(8, "02Expander.ico")
        Me.ImageList1.Images.SetKeyName(9, "zippo.ico")
        Me.ImageList1.Images.SetKeyName(10, "02PlayS.ico")
        Me.ImageList1.Images.SetKeyName(11, "02User.ico")
        Me.ImageList1.Images.SetKeyName(12, "agcbNetwork2.ico")
        Me.ImageList1.Images.SetKeyName(13, "anina.ICO")
        Me.ImageList1.Images.SetKeyName(14, "Copia di hand.ico")
        Me.ImageList1.Images.SetKeyName(15, "Next-OS 9.ico")
        Me.ImageList1.Images.SetKeyName(16, "book_red.png")
        Me.ImageList1.Images.SetKeyName(17, "text_rich.png")
        Me.ImageList1.Images.SetKeyName(18, "outbox.png")
        Me.ImageList1.Images.SetKeyName(19, "line-chart.png")
        Me.ImageList1.Images.SetKeyName(20, "heart.png")
        Me.ImageList1.Images.SetKeyName(21, "money.png")
        Me.ImageList1.Images.SetKeyName(22, "tafholo.ico")
        Me.ImageList1.Images.SetKeyName(23, "0255.ico")
        Me.ImageList1.Images.SetKeyName(24, "signpost.png")
        Me.ImageList1.Images.SetKeyName(25, "cookies.png")
        Me.ImageList1.Images.SetKeyName(26, "Vista 5270 083.ico")
        Me.ImageList1.Images.SetKeyName(27, "printer2.png")
        Me.ImageList1.Images.SetKeyName(28, "briefcase.png")
        Me.ImageList1.Images.SetKeyName(29, "briefcase_document.png")
        Me.ImageList1.Images.SetKeyName(30, "briefcase_into.png")
        Me.ImageList1.Images.SetKeyName(31, "address_book2.png")
        Me.ImageList1.Images.SetKeyName(32, "branch_element.png")
        Me.ImageList1.Images.SetKeyName(33, "cubes.ico")
        Me.ImageList1.Images.SetKeyName(34, "box_into.ico")
        Me.ImageList1.Images.SetKeyName(35, "index_up.ico")
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(176, 78)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 46)
        Me.Button4.TabIndex = 20
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(178, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Nuovo Listino"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 180)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Listino: "
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(10, 23)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(156, 147)
        Me.ListBox1.TabIndex = 25
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(176, 52)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(145, 20)
        Me.TextBox2.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(246, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 46)
        Me.Button1.TabIndex = 23
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmListini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 248)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar3)
        Me.MaximizeBox = False
        Me.Name = "FrmListini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmListini"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBar3 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
End Class
