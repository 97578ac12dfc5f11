<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEdicola
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    ' The load tab (TabControl1) beside the returns tabs (TabControl2) and the return list.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolBar3 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Dim ToolBarSep1 As System.Windows.Forms.ToolBarButton = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Dim ToolBarSep2 As System.Windows.Forms.ToolBarButton = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Dim ToolBarSep3 As System.Windows.Forms.ToolBarButton = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton14 = New System.Windows.Forms.ToolBarButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c1 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c2 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c3 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c4 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c5 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c6 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c7 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView1_c8 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListView6 = New System.Windows.Forms.ListView()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c2 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c3 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c4 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c5 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c6 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c7 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c8 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Dim ListView2_c9 As System.Windows.Forms.ColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ctxText = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar3
        '
        Me.ToolBar3.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton4, ToolBarSep1, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, ToolBarSep2, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11, ToolBarSep3, Me.ToolBarButton12, Me.ToolBarButton13, Me.ToolBarButton14})
        Me.ToolBar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolBar3.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar3.ShowToolTips = True
        Me.ToolBar3.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBar3.ButtonSize = New System.Drawing.Size(110, 28)
        Me.ToolBar3.DropDownArrows = True
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.TabIndex = 0
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Text = "Esci"
        ToolBarSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Text = "Salva"
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Text = "Stampa"
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Text = "Apri Bolla"
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Text = "Difformità"
        ToolBarSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Text = "Nuovo Articolo"
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Text = "Modifica"
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Text = "Foto"
        ToolBarSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton12.Name = "ToolBarButton12"
        Me.ToolBarButton12.Text = "Collezioni"
        Me.ToolBarButton13.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton14.Name = "ToolBarButton14"
        Me.ToolBarButton14.Text = "Impostazioni"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(1016, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 12)
        Me.Label5.Size = New System.Drawing.Size(60, 18)
        Me.Label5.Text = "Fornitore"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 2
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(70, 9)
        Me.ComboBox1.Size = New System.Drawing.Size(260, 21)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 3
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(70, 9)
        Me.ComboBox2.Size = New System.Drawing.Size(260, 21)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Visible = False
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 4
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(336, 7)
        Me.Button6.Size = New System.Drawing.Size(90, 25)
        Me.Button6.Text = "Predefiniti"
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 5
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(440, 12)
        Me.Label6.Size = New System.Drawing.Size(55, 18)
        Me.Label6.Text = "Bolla N."
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(497, 9)
        Me.TextBox1.Size = New System.Drawing.Size(70, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(571, 7)
        Me.Button1.Size = New System.Drawing.Size(60, 25)
        Me.Button1.Text = "Nuova"
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 8
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(640, 9)
        Me.DateTimePicker1.Size = New System.Drawing.Size(130, 20)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.TabIndex = 9
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(780, 7)
        Me.Button15.Size = New System.Drawing.Size(100, 25)
        Me.Button15.Text = "Magazzino"
        Me.Button15.Name = "Button15"
        Me.Button15.TabIndex = 10
        Me.Button15.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(890, 10)
        Me.ProgressBar1.Size = New System.Drawing.Size(110, 18)
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.TabIndex = 11
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label27)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label25)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label29)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label31)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.SplitterDistance = 634
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 12
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 13
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.DateTimePicker2)
        Me.TabPage2.Controls.Add(Me.Button21)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.ListView1)
        Me.TabPage2.Controls.Add(Me.Button12)
        Me.TabPage2.Controls.Add(Me.Button13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Text = "Carico"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 10)
        Me.Label22.Size = New System.Drawing.Size(95, 18)
        Me.Label22.Text = "Codice / Testo"
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 14
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(104, 7)
        Me.TextBox2.Size = New System.Drawing.Size(250, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 15
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(360, 5)
        Me.Button2.Size = New System.Drawing.Size(60, 24)
        Me.Button2.Text = "Cerca"
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 16
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(426, 10)
        Me.Label24.Size = New System.Drawing.Size(110, 18)
        Me.Label24.Text = ""
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 17
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 38)
        Me.Label23.Size = New System.Drawing.Size(95, 18)
        Me.Label23.Text = "Genere"
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 18
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(104, 35)
        Me.ComboBox3.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(360, 38)
        Me.Label16.Size = New System.Drawing.Size(170, 18)
        Me.Label16.Text = ""
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(360, 58)
        Me.Label21.Size = New System.Drawing.Size(170, 18)
        Me.Label21.Text = ""
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 21
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 66)
        Me.Label26.Size = New System.Drawing.Size(95, 18)
        Me.Label26.Text = "Q. Bolla"
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 22
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(104, 63)
        Me.TextBox4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox4.Text = "1"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 23
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(160, 66)
        Me.Label28.Size = New System.Drawing.Size(90, 18)
        Me.Label28.Text = "Q. Consegnata"
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 24
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(254, 63)
        Me.TextBox5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox5.Text = "1"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 25
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 94)
        Me.Label30.Size = New System.Drawing.Size(95, 18)
        Me.Label30.Text = "Prezzo vendita"
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 26
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(104, 91)
        Me.TextBox6.Size = New System.Drawing.Size(80, 20)
        Me.TextBox6.Text = "0,00"
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(190, 94)
        Me.Label32.Size = New System.Drawing.Size(90, 18)
        Me.Label32.Text = "Prezzo acquisto"
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 28
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(284, 91)
        Me.TextBox7.Size = New System.Drawing.Size(80, 20)
        Me.TextBox7.Text = "0,00"
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 29
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(104, 119)
        Me.TextBox12.Size = New System.Drawing.Size(250, 20)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 30
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(360, 119)
        Me.DateTimePicker2.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.TabIndex = 31
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(476, 116)
        Me.Button21.Size = New System.Drawing.Size(70, 25)
        Me.Button21.Text = "Aggiungi"
        Me.Button21.Name = "Button21"
        Me.Button21.TabIndex = 32
        Me.Button21.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(550, 5)
        Me.PictureBox1.Size = New System.Drawing.Size(70, 100)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 33
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, ListView1_c1, ListView1_c2, ListView1_c3, ListView1_c4, ListView1_c5, ListView1_c6, ListView1_c7, ListView1_c8})
        Me.ListView1.Location = New System.Drawing.Point(6, 148)
        Me.ListView1.Size = New System.Drawing.Size(612, 380)
        Me.ListView1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.GridLines = True
        Me.ListView1.ContextMenu = Me.ctxText
        Me.ListView1.Name = "ListView1"
        Me.ListView1.TabIndex = 34
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(6, 534)
        Me.Button12.Size = New System.Drawing.Size(80, 25)
        Me.Button12.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Button12.Text = "Togli"
        Me.Button12.Enabled = False
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 35
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(92, 534)
        Me.Button13.Size = New System.Drawing.Size(110, 25)
        Me.Button13.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Button13.Text = "Proponi Resi"
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 36
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(380, 538)
        Me.Label12.Size = New System.Drawing.Size(60, 18)
        Me.Label12.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label12.Text = "0"
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(450, 538)
        Me.Label13.Size = New System.Drawing.Size(110, 18)
        Me.Label13.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label13.Text = "0"
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 38
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Size = New System.Drawing.Size(370, 186)
        Me.TabControl2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.TabIndex = 39
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox9)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.TextBox10)
        Me.TabPage4.Controls.Add(Me.TextBox11)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.ListView4)
        Me.TabPage4.Text = "Reso"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(6, 7)
        Me.TextBox9.Size = New System.Drawing.Size(200, 20)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 40
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(210, 5)
        Me.Button4.Size = New System.Drawing.Size(60, 24)
        Me.Button4.Text = "Cerca"
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 41
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(6, 35)
        Me.TextBox10.Size = New System.Drawing.Size(50, 20)
        Me.TextBox10.Text = "1"
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 42
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(62, 35)
        Me.TextBox11.Size = New System.Drawing.Size(50, 20)
        Me.TextBox11.Text = "1"
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 43
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(118, 33)
        Me.Button5.Size = New System.Drawing.Size(90, 24)
        Me.Button5.Text = "Rendi"
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 44
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(280, 5)
        Me.PictureBox2.Size = New System.Drawing.Size(70, 90)
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabIndex = 45
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32})
        Me.ListView4.Location = New System.Drawing.Point(6, 100)
        Me.ListView4.Size = New System.Drawing.Size(350, 50)
        Me.ListView4.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.FullRowSelect = True
        Me.ListView4.Name = "ListView4"
        Me.ListView4.TabIndex = 46
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ListView5)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Text = "Scaduti"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ListView5
        '
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader51})
        Me.ListView5.Location = New System.Drawing.Point(6, 6)
        Me.ListView5.Size = New System.Drawing.Size(350, 220)
        Me.ListView5.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ListView5.View = System.Windows.Forms.View.Details
        Me.ListView5.FullRowSelect = True
        Me.ListView5.CheckBoxes = True
        Me.ListView5.Name = "ListView5"
        Me.ListView5.TabIndex = 47
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(6, 232)
        Me.Button7.Size = New System.Drawing.Size(120, 25)
        Me.Button7.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Button7.Text = "Rendi selezionati"
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 48
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListView6)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Text = "Conto Deposito"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader50, Me.ColumnHeader52, Me.ColumnHeader45, Me.ColumnHeader48})
        Me.ListView6.Location = New System.Drawing.Point(6, 6)
        Me.ListView6.Size = New System.Drawing.Size(350, 220)
        Me.ListView6.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ListView6.View = System.Windows.Forms.View.Details
        Me.ListView6.FullRowSelect = True
        Me.ListView6.CheckBoxes = True
        Me.ListView6.Name = "ListView6"
        Me.ListView6.TabIndex = 49
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 232)
        Me.Button8.Size = New System.Drawing.Size(120, 25)
        Me.Button8.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Button8.Text = "Rendi selezionati"
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 50
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader38, Me.ColumnHeader49, ListView2_c2, ListView2_c3, ListView2_c4, ListView2_c5, ListView2_c6, ListView2_c7, ListView2_c8, ListView2_c9})
        Me.ListView2.Location = New System.Drawing.Point(3, 194)
        Me.ListView2.Size = New System.Drawing.Size(370, 395)
        Me.ListView2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.FullRowSelect = True
        Me.ListView2.CheckBoxes = True
        Me.ListView2.GridLines = True
        Me.ListView2.ContextMenu = Me.ctxText
        Me.ListView2.Name = "ListView2"
        Me.ListView2.TabIndex = 51
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(3, 595)
        Me.Button11.Size = New System.Drawing.Size(80, 25)
        Me.Button11.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Button11.Text = "Togli"
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 52
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(90, 600)
        Me.Label27.Size = New System.Drawing.Size(40, 18)
        Me.Label27.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label27.Text = "0"
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 53
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(135, 600)
        Me.Label25.Size = New System.Drawing.Size(70, 18)
        Me.Label25.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label25.Text = "0,00"
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 54
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(210, 600)
        Me.Label29.Size = New System.Drawing.Size(70, 18)
        Me.Label29.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label29.Text = "0,00"
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 55
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(285, 600)
        Me.Label31.Size = New System.Drawing.Size(70, 18)
        Me.Label31.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label31.Text = "0,00"
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 56
        Me.ColumnHeader22.Text = "Codice"
        Me.ColumnHeader22.Width = 80
        ListView1_c1.Text = "Descrizione"
        ListView1_c1.Width = 170
        ListView1_c2.Text = "Uscita"
        ListView1_c2.Width = 50
        ListView1_c3.Text = "Q.Bolla"
        ListView1_c3.Width = 50
        ListView1_c4.Text = "Q.Mag."
        ListView1_c4.Width = 50
        ListView1_c5.Text = "Prz.Vend."
        ListView1_c5.Width = 60
        ListView1_c6.Text = "Prz.Acq."
        ListView1_c6.Width = 60
        ListView1_c7.Text = "Importo"
        ListView1_c7.Width = 60
        ListView1_c8.Text = "Cadenza"
        ListView1_c8.Width = 70
        Me.ColumnHeader24.Text = "Prz.Vend."
        Me.ColumnHeader24.Width = 60
        Me.ColumnHeader25.Text = "Prz.Acq."
        Me.ColumnHeader25.Width = 60
        Me.ColumnHeader26.Text = "Genere"
        Me.ColumnHeader26.Width = 80
        Me.ColumnHeader27.Text = "Cadenza"
        Me.ColumnHeader27.Width = 70
        Me.ColumnHeader28.Text = "Sottotitolo"
        Me.ColumnHeader28.Width = 90
        Me.ColumnHeader29.Text = "CodBar"
        Me.ColumnHeader29.Width = 90
        Me.ColumnHeader30.Text = "Scadenza"
        Me.ColumnHeader30.Width = 70
        Me.ColumnHeader31.Text = "ID"
        Me.ColumnHeader31.Width = 0
        Me.ColumnHeader32.Text = "IDArt"
        Me.ColumnHeader32.Width = 0
        Me.ColumnHeader33.Text = "Descrizione"
        Me.ColumnHeader33.Width = 120
        Me.ColumnHeader34.Text = "Uscita"
        Me.ColumnHeader34.Width = 50
        Me.ColumnHeader35.Text = "Q.Bolla"
        Me.ColumnHeader35.Width = 50
        Me.ColumnHeader36.Text = "Q.Mag."
        Me.ColumnHeader36.Width = 50
        Me.ColumnHeader37.Text = "Prz.Vend."
        Me.ColumnHeader37.Width = 60
        Me.ColumnHeader39.Text = "Scadenza"
        Me.ColumnHeader39.Width = 70
        Me.ColumnHeader40.Text = "Bolla N."
        Me.ColumnHeader40.Width = 50
        Me.ColumnHeader41.Text = "Bolla Data"
        Me.ColumnHeader41.Width = 70
        Me.ColumnHeader51.Text = "ID"
        Me.ColumnHeader51.Width = 0
        Me.ColumnHeader42.Text = "Descrizione"
        Me.ColumnHeader42.Width = 120
        Me.ColumnHeader43.Text = "Uscita"
        Me.ColumnHeader43.Width = 50
        Me.ColumnHeader44.Text = "Q.Bolla"
        Me.ColumnHeader44.Width = 50
        Me.ColumnHeader46.Text = "Q.Mag."
        Me.ColumnHeader46.Width = 50
        Me.ColumnHeader47.Text = "Prz.Vend."
        Me.ColumnHeader47.Width = 60
        Me.ColumnHeader50.Text = "Scadenza"
        Me.ColumnHeader50.Width = 70
        Me.ColumnHeader52.Text = "Bolla N."
        Me.ColumnHeader52.Width = 50
        Me.ColumnHeader45.Text = "Bolla Data"
        Me.ColumnHeader45.Width = 70
        Me.ColumnHeader48.Text = "ID"
        Me.ColumnHeader48.Width = 0
        Me.ColumnHeader38.Text = "Descrizione"
        Me.ColumnHeader38.Width = 120
        Me.ColumnHeader49.Text = "Uscita"
        Me.ColumnHeader49.Width = 50
        ListView2_c2.Text = "Q.Bolla"
        ListView2_c2.Width = 50
        ListView2_c3.Text = "Q.Resa"
        ListView2_c3.Width = 50
        ListView2_c4.Text = "Q.Mag."
        ListView2_c4.Width = 50
        ListView2_c5.Text = "Prz.Vend."
        ListView2_c5.Width = 60
        ListView2_c6.Text = "Prz.Acq."
        ListView2_c6.Width = 60
        ListView2_c7.Text = "Importo"
        ListView2_c7.Width = 60
        ListView2_c8.Text = "Scadenza"
        ListView2_c8.Width = 70
        ListView2_c9.Text = "CodBar"
        ListView2_c9.Width = 90
        '
        'ctxText
        '
        Me.ctxText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Stampa Carico"
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Stampa Reso"
        '
        'FrmEdicola
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 700)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar3)
        Me.Name = "FrmEdicola"
        Me.Text = "Libreria"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ListView6 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ctxText As System.Windows.Forms.ContextMenu
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
End Class
