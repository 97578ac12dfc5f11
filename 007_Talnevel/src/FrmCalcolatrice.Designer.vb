<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCalcolatrice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCalcolatrice))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CustomPanel1 = New CustomPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.buguale = New System.Windows.Forms.Button()
        Me.bBack = New System.Windows.Forms.Button()
        Me.bC = New System.Windows.Forms.Button()
        Me.bmeno = New System.Windows.Forms.Button()
        Me.bpiu = New System.Windows.Forms.Button()
        Me.bper = New System.Windows.Forms.Button()
        Me.bdiviso = New System.Windows.Forms.Button()
        Me.bpiumeno = New System.Windows.Forms.Button()
        Me.bcomma = New System.Windows.Forms.Button()
        Me.b0 = New System.Windows.Forms.Button()
        Me.b9 = New System.Windows.Forms.Button()
        Me.b8 = New System.Windows.Forms.Button()
        Me.b7 = New System.Windows.Forms.Button()
        Me.b6 = New System.Windows.Forms.Button()
        Me.b5 = New System.Windows.Forms.Button()
        Me.b4 = New System.Windows.Forms.Button()
        Me.b3 = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.b1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CustomPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Talnevel.My.Resources.Resources.delete21
        Me.PictureBox1.Location = New System.Drawing.Point(141, 168)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Chiudi Calcolatrice")
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.Color.DarkOrange
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.LightYellow
        Me.CustomPanel1.BorderColor = System.Drawing.Color.Orange
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.BorderWidth = 3
        Me.CustomPanel1.Controls.Add(Me.Label1)
        Me.CustomPanel1.Controls.Add(Me.buguale)
        Me.CustomPanel1.Controls.Add(Me.bBack)
        Me.CustomPanel1.Controls.Add(Me.bC)
        Me.CustomPanel1.Controls.Add(Me.bmeno)
        Me.CustomPanel1.Controls.Add(Me.bpiu)
        Me.CustomPanel1.Controls.Add(Me.bper)
        Me.CustomPanel1.Controls.Add(Me.bdiviso)
        Me.CustomPanel1.Controls.Add(Me.bpiumeno)
        Me.CustomPanel1.Controls.Add(Me.bcomma)
        Me.CustomPanel1.Controls.Add(Me.b0)
        Me.CustomPanel1.Controls.Add(Me.b9)
        Me.CustomPanel1.Controls.Add(Me.b8)
        Me.CustomPanel1.Controls.Add(Me.b7)
        Me.CustomPanel1.Controls.Add(Me.b6)
        Me.CustomPanel1.Controls.Add(Me.b5)
        Me.CustomPanel1.Controls.Add(Me.b4)
        Me.CustomPanel1.Controls.Add(Me.b3)
        Me.CustomPanel1.Controls.Add(Me.b2)
        Me.CustomPanel1.Controls.Add(Me.PictureBox1)
        Me.CustomPanel1.Controls.Add(Me.b1)
        Me.CustomPanel1.Curvature = 20
        Me.CustomPanel1.CurveMode = CornerCurveMode.TopRight_BottomLeft
        Me.CustomPanel1.GradientMode = LinearGradientMode2.Vertical
        Me.CustomPanel1.Location = New System.Drawing.Point(2, 2)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(160, 187)
        Me.CustomPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "0,00"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'buguale
        '
        Me.buguale.BackColor = System.Drawing.Color.DarkSlateGray
        Me.buguale.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.buguale.FlatAppearance.BorderSize = 3
        Me.buguale.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.buguale.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.buguale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buguale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buguale.ForeColor = System.Drawing.Color.White
        Me.buguale.Location = New System.Drawing.Point(83, 138)
        Me.buguale.Name = "buguale"
        Me.buguale.Size = New System.Drawing.Size(66, 28)
        Me.buguale.TabIndex = 22
        Me.buguale.Text = "="
        Me.buguale.UseVisualStyleBackColor = False
        '
        'bBack
        '
        Me.bBack.BackColor = System.Drawing.Color.Gold
        Me.bBack.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bBack.FlatAppearance.BorderSize = 3
        Me.bBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBack.Location = New System.Drawing.Point(47, 138)
        Me.bBack.Name = "bBack"
        Me.bBack.Size = New System.Drawing.Size(30, 28)
        Me.bBack.TabIndex = 20
        Me.bBack.Text = "<"
        Me.bBack.UseVisualStyleBackColor = False
        '
        'bC
        '
        Me.bC.BackColor = System.Drawing.Color.Gold
        Me.bC.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bC.FlatAppearance.BorderSize = 3
        Me.bC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bC.Location = New System.Drawing.Point(11, 138)
        Me.bC.Name = "bC"
        Me.bC.Size = New System.Drawing.Size(30, 28)
        Me.bC.TabIndex = 19
        Me.bC.Text = "C"
        Me.bC.UseVisualStyleBackColor = False
        '
        'bmeno
        '
        Me.bmeno.BackColor = System.Drawing.Color.DarkSlateGray
        Me.bmeno.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bmeno.FlatAppearance.BorderSize = 3
        Me.bmeno.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bmeno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bmeno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bmeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bmeno.ForeColor = System.Drawing.Color.White
        Me.bmeno.Location = New System.Drawing.Point(119, 107)
        Me.bmeno.Name = "bmeno"
        Me.bmeno.Size = New System.Drawing.Size(30, 28)
        Me.bmeno.TabIndex = 18
        Me.bmeno.Text = "-"
        Me.bmeno.UseVisualStyleBackColor = False
        '
        'bpiu
        '
        Me.bpiu.BackColor = System.Drawing.Color.DarkSlateGray
        Me.bpiu.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bpiu.FlatAppearance.BorderSize = 3
        Me.bpiu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bpiu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bpiu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bpiu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bpiu.ForeColor = System.Drawing.Color.White
        Me.bpiu.Location = New System.Drawing.Point(119, 73)
        Me.bpiu.Name = "bpiu"
        Me.bpiu.Size = New System.Drawing.Size(30, 28)
        Me.bpiu.TabIndex = 17
        Me.bpiu.Text = "+"
        Me.bpiu.UseVisualStyleBackColor = False
        '
        'bper
        '
        Me.bper.BackColor = System.Drawing.Color.DarkSlateGray
        Me.bper.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bper.FlatAppearance.BorderSize = 3
        Me.bper.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bper.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bper.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bper.ForeColor = System.Drawing.Color.White
        Me.bper.Location = New System.Drawing.Point(119, 39)
        Me.bper.Name = "bper"
        Me.bper.Size = New System.Drawing.Size(30, 28)
        Me.bper.TabIndex = 16
        Me.bper.Text = "x"
        Me.bper.UseVisualStyleBackColor = False
        '
        'bdiviso
        '
        Me.bdiviso.BackColor = System.Drawing.Color.DarkSlateGray
        Me.bdiviso.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bdiviso.FlatAppearance.BorderSize = 3
        Me.bdiviso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bdiviso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bdiviso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bdiviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bdiviso.ForeColor = System.Drawing.Color.White
        Me.bdiviso.Location = New System.Drawing.Point(119, 5)
        Me.bdiviso.Name = "bdiviso"
        Me.bdiviso.Size = New System.Drawing.Size(30, 28)
        Me.bdiviso.TabIndex = 15
        Me.bdiviso.Text = "÷"
        Me.bdiviso.UseVisualStyleBackColor = False
        '
        'bpiumeno
        '
        Me.bpiumeno.BackColor = System.Drawing.Color.DarkSlateGray
        Me.bpiumeno.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bpiumeno.FlatAppearance.BorderSize = 3
        Me.bpiumeno.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bpiumeno.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bpiumeno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bpiumeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bpiumeno.ForeColor = System.Drawing.Color.White
        Me.bpiumeno.Location = New System.Drawing.Point(83, 107)
        Me.bpiumeno.Name = "bpiumeno"
        Me.bpiumeno.Size = New System.Drawing.Size(30, 28)
        Me.bpiumeno.TabIndex = 14
        Me.bpiumeno.Text = "%"
        Me.bpiumeno.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bpiumeno.UseVisualStyleBackColor = False
        '
        'bcomma
        '
        Me.bcomma.BackColor = System.Drawing.Color.Gold
        Me.bcomma.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bcomma.FlatAppearance.BorderSize = 3
        Me.bcomma.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bcomma.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.bcomma.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bcomma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bcomma.Location = New System.Drawing.Point(47, 107)
        Me.bcomma.Name = "bcomma"
        Me.bcomma.Size = New System.Drawing.Size(30, 28)
        Me.bcomma.TabIndex = 13
        Me.bcomma.Text = ","
        Me.bcomma.UseVisualStyleBackColor = False
        '
        'b0
        '
        Me.b0.BackColor = System.Drawing.Color.Gold
        Me.b0.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b0.FlatAppearance.BorderSize = 3
        Me.b0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b0.Location = New System.Drawing.Point(11, 107)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(30, 28)
        Me.b0.TabIndex = 12
        Me.b0.Text = "0"
        Me.b0.UseVisualStyleBackColor = False
        '
        'b9
        '
        Me.b9.BackColor = System.Drawing.Color.Gold
        Me.b9.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b9.FlatAppearance.BorderSize = 3
        Me.b9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b9.Location = New System.Drawing.Point(83, 73)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(30, 28)
        Me.b9.TabIndex = 11
        Me.b9.Text = "9"
        Me.b9.UseVisualStyleBackColor = False
        '
        'b8
        '
        Me.b8.BackColor = System.Drawing.Color.Gold
        Me.b8.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b8.FlatAppearance.BorderSize = 3
        Me.b8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b8.Location = New System.Drawing.Point(47, 73)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(30, 28)
        Me.b8.TabIndex = 10
        Me.b8.Text = "8"
        Me.b8.UseVisualStyleBackColor = False
        '
        'b7
        '
        Me.b7.BackColor = System.Drawing.Color.Gold
        Me.b7.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b7.FlatAppearance.BorderSize = 3
        Me.b7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b7.Location = New System.Drawing.Point(11, 73)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(30, 28)
        Me.b7.TabIndex = 9
        Me.b7.Text = "7"
        Me.b7.UseVisualStyleBackColor = False
        '
        'b6
        '
        Me.b6.BackColor = System.Drawing.Color.Gold
        Me.b6.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b6.FlatAppearance.BorderSize = 3
        Me.b6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b6.Location = New System.Drawing.Point(83, 39)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(30, 28)
        Me.b6.TabIndex = 8
        Me.b6.Text = "6"
        Me.b6.UseVisualStyleBackColor = False
        '
        'b5
        '
        Me.b5.BackColor = System.Drawing.Color.Gold
        Me.b5.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b5.FlatAppearance.BorderSize = 3
        Me.b5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b5.Location = New System.Drawing.Point(47, 39)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(30, 28)
        Me.b5.TabIndex = 7
        Me.b5.Text = "5"
        Me.b5.UseVisualStyleBackColor = False
        '
        'b4
        '
        Me.b4.BackColor = System.Drawing.Color.Gold
        Me.b4.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b4.FlatAppearance.BorderSize = 3
        Me.b4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b4.Location = New System.Drawing.Point(11, 39)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(30, 28)
        Me.b4.TabIndex = 6
        Me.b4.Text = "4"
        Me.b4.UseVisualStyleBackColor = False
        '
        'b3
        '
        Me.b3.BackColor = System.Drawing.Color.Gold
        Me.b3.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b3.FlatAppearance.BorderSize = 3
        Me.b3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b3.Location = New System.Drawing.Point(83, 5)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(30, 28)
        Me.b3.TabIndex = 5
        Me.b3.Text = "3"
        Me.b3.UseVisualStyleBackColor = False
        '
        'b2
        '
        Me.b2.BackColor = System.Drawing.Color.Gold
        Me.b2.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b2.FlatAppearance.BorderSize = 3
        Me.b2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b2.Location = New System.Drawing.Point(47, 5)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(30, 28)
        Me.b2.TabIndex = 4
        Me.b2.Text = "2"
        Me.b2.UseVisualStyleBackColor = False
        '
        'b1
        '
        Me.b1.BackColor = System.Drawing.Color.Gold
        Me.b1.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.b1.FlatAppearance.BorderSize = 3
        Me.b1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.b1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.b1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b1.Location = New System.Drawing.Point(11, 5)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(30, 28)
        Me.b1.TabIndex = 1
        Me.b1.Text = "1"
        Me.b1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "0,00"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label2.Visible = False
        '
        'FrmCalcolatrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(165, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CustomPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCalcolatrice"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calcolatrice"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CustomPanel1 As CustomPanel
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents buguale As System.Windows.Forms.Button
    Friend WithEvents bBack As System.Windows.Forms.Button
    Friend WithEvents bC As System.Windows.Forms.Button
    Friend WithEvents bmeno As System.Windows.Forms.Button
    Friend WithEvents bpiu As System.Windows.Forms.Button
    Friend WithEvents bper As System.Windows.Forms.Button
    Friend WithEvents bdiviso As System.Windows.Forms.Button
    Friend WithEvents bpiumeno As System.Windows.Forms.Button
    Friend WithEvents bcomma As System.Windows.Forms.Button
    Friend WithEvents b0 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
