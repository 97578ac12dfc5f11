<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReparti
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReparti))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListRepart = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ToolBar3 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ListRepart)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(413, 237)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reparti: "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Info
        Me.Label18.Location = New System.Drawing.Point(390, 218)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "0"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(325, 218)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "ID Reparto"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(262, 147)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(145, 20)
        Me.TextBox2.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(259, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Nome PLU:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(262, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Aliquota IVA"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(262, 105)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(71, 21)
        Me.ComboBox1.TabIndex = 21
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(262, 36)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 46)
        Me.Button4.TabIndex = 20
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Seleziona Reparto:"
        '
        'ListRepart
        '
        Me.ListRepart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListRepart.BackColor = System.Drawing.Color.MintCream
        Me.ListRepart.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader1})
        Me.ListRepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListRepart.FullRowSelect = True
        Me.ListRepart.GridLines = True
        Me.ListRepart.HideSelection = False
        Me.ListRepart.Location = New System.Drawing.Point(6, 36)
        Me.ListRepart.MultiSelect = False
        Me.ListRepart.Name = "ListRepart"
        Me.ListRepart.Size = New System.Drawing.Size(250, 195)
        Me.ListRepart.TabIndex = 15
        Me.ListRepart.UseCompatibleStateImageBehavior = False
        Me.ListRepart.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ID"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Rep."
        Me.ColumnHeader4.Width = 58
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descrizione"
        Me.ColumnHeader5.Width = 120
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Iva"
        Me.ColumnHeader1.Width = 40
        '
        'ToolBar3
        '
        Me.ToolBar3.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar3.AutoSize = False
        Me.ToolBar3.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton21, Me.ToolBarButton22})
        Me.ToolBar3.ButtonSize = New System.Drawing.Size(76, 55)
        Me.ToolBar3.DropDownArrows = True
        Me.ToolBar3.ImageList = Me.ImageList1
        Me.ToolBar3.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.ShowToolTips = True
        Me.ToolBar3.Size = New System.Drawing.Size(432, 55)
        Me.ToolBar3.TabIndex = 24
        '
        'ToolBarButton21
        '
        Me.ToolBarButton21.ImageIndex = 24
        Me.ToolBarButton21.Name = "ToolBarButton21"
        Me.ToolBarButton21.Text = "    &Esci     "
        '
        'ToolBarButton22
        '
        Me.ToolBarButton22.Name = "ToolBarButton22"
        Me.ToolBarButton22.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'FrmReparti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 303)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar3)
        Me.MaximizeBox = False
        Me.Name = "FrmReparti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmReparti"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListRepart As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBar3 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
