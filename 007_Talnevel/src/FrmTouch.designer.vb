Partial Class FrmTouch
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTouch))
        Me.PanTast = New System.Windows.Forms.Panel
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabDescrizione = New System.Windows.Forms.Label
        Me.LabPrzLib = New System.Windows.Forms.Label
        Me.TxtEnter = New System.Windows.Forms.TextBox
        Me.LabQu = New System.Windows.Forms.Label
        Me.LabPrezzo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabTot = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TxtEtichettaCatego = New System.Windows.Forms.TextBox
        Me.CsButt06 = New System.Windows.Forms.Button
        Me.ImgCatego = New System.Windows.Forms.ImageList(Me.components)
        Me.CsButt05 = New System.Windows.Forms.Button
        Me.CsButt04 = New System.Windows.Forms.Button
        Me.CsButt03 = New System.Windows.Forms.Button
        Me.CsButt02 = New System.Windows.Forms.Button
        Me.CsButt01 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TxtEtichettaSottoCatego = New System.Windows.Forms.TextBox
        Me.BSottoCatLeft = New System.Windows.Forms.Button
        Me.BSottoCat1 = New System.Windows.Forms.Button
        Me.BSottoCat4 = New System.Windows.Forms.Button
        Me.BSottoCat7 = New System.Windows.Forms.Button
        Me.BSottoCat2 = New System.Windows.Forms.Button
        Me.BSottoCat5 = New System.Windows.Forms.Button
        Me.BSottoCat8 = New System.Windows.Forms.Button
        Me.BSottoCat3 = New System.Windows.Forms.Button
        Me.BSottoCat6 = New System.Windows.Forms.Button
        Me.BSottoCatRight = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ToolBar3 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton23 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton24 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton25 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton26 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton27 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton28 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton29 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton30 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton31 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton32 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton33 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton34 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton35 = New System.Windows.Forms.ToolBarButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabStato = New System.Windows.Forms.Label
        Me.PanelListini = New System.Windows.Forms.Panel
        Me.ButtList8 = New System.Windows.Forms.Button
        Me.ButtList7 = New System.Windows.Forms.Button
        Me.ButtList6 = New System.Windows.Forms.Button
        Me.ButtList5 = New System.Windows.Forms.Button
        Me.ButtList4 = New System.Windows.Forms.Button
        Me.ButtList3 = New System.Windows.Forms.Button
        Me.ButtList2 = New System.Windows.Forms.Button
        Me.ButtList1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.ButtonScontrino = New System.Windows.Forms.Button
        Me.MenuPhotoList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnPhRinomina = New System.Windows.Forms.ToolStripMenuItem
        Me.ProprietàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CambiaImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcquisisciDaWebCamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NascondiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelListV = New System.Windows.Forms.Panel
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.TickOrario = New System.Windows.Forms.Timer(Me.components)
        Me.CMenuPrzLib = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RinominaEtichettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpostaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FatturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RicevutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenImg = New System.Windows.Forms.OpenFileDialog
        Me.PanRistora = New System.Windows.Forms.Panel
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PhotoListView1 = New Talnevel.PhotoListView
        Me.PanTast.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanelListini.SuspendLayout()
        Me.MenuPhotoList.SuspendLayout()
        Me.PanelListV.SuspendLayout()
        Me.CMenuPrzLib.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.PanRistora.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanTast
        '
        Me.PanTast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanTast.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PanTast.BackColor = System.Drawing.Color.SeaGreen
        Me.PanTast.Controls.Add(Me.Button18)
        Me.PanTast.Controls.Add(Me.Button20)
        Me.PanTast.Controls.Add(Me.Button41)
        Me.PanTast.Controls.Add(Me.Button40)
        Me.PanTast.Controls.Add(Me.Button39)
        Me.PanTast.Controls.Add(Me.Button15)
        Me.PanTast.Controls.Add(Me.Button14)
        Me.PanTast.Controls.Add(Me.Button13)
        Me.PanTast.Controls.Add(Me.Button12)
        Me.PanTast.Controls.Add(Me.Button11)
        Me.PanTast.Controls.Add(Me.Button10)
        Me.PanTast.Controls.Add(Me.Button9)
        Me.PanTast.Controls.Add(Me.Button8)
        Me.PanTast.Controls.Add(Me.Button7)
        Me.PanTast.Controls.Add(Me.Button6)
        Me.PanTast.Controls.Add(Me.Button5)
        Me.PanTast.Controls.Add(Me.Button4)
        Me.PanTast.Controls.Add(Me.Button3)
        Me.PanTast.Controls.Add(Me.Button2)
        Me.PanTast.Controls.Add(Me.Button1)
        Me.PanTast.Location = New System.Drawing.Point(725, 254)
        Me.PanTast.Name = "PanTast"
        Me.PanTast.Size = New System.Drawing.Size(274, 296)
        Me.PanTast.TabIndex = 7
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(70, 238)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(66, 60)
        Me.Button18.TabIndex = 19
        Me.Button18.Text = ","
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(5, 179)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(66, 60)
        Me.Button20.TabIndex = 18
        Me.Button20.Text = "X"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Me.Button41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button41.Location = New System.Drawing.Point(200, 238)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(71, 60)
        Me.Button41.TabIndex = 17
        Me.Button41.Text = "Sconto"
        Me.Button41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Image)
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button40.Location = New System.Drawing.Point(200, 179)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(72, 60)
        Me.Button40.TabIndex = 16
        Me.Button40.Text = "Magg"
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Image)
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button39.Location = New System.Drawing.Point(135, 238)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(66, 60)
        Me.Button39.TabIndex = 15
        Me.Button39.Text = "PLU"
        Me.Button39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.Location = New System.Drawing.Point(200, 3)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(71, 60)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Resto"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.Location = New System.Drawing.Point(200, 120)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(71, 60)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Abbuono"
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.Location = New System.Drawing.Point(200, 61)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(71, 60)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "Cod. Art."
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(135, 179)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(66, 60)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "00"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(70, 179)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(66, 60)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "0"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(5, 238)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(66, 60)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "C"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(135, 120)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(66, 60)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(70, 120)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 60)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(5, 120)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(66, 60)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(135, 61)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(66, 60)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(70, 61)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 60)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(5, 61)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(66, 60)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(135, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 60)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(70, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 60)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(5, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 60)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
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
        Me.ImageList1.Images.SetKeyName(24, "list.ico")
        Me.ImageList1.Images.SetKeyName(25, "Tutorial 2.png")
        Me.ImageList1.Images.SetKeyName(26, "SAVED FILES.png")
        Me.ImageList1.Images.SetKeyName(27, "key1.png")
        Me.ImageList1.Images.SetKeyName(28, "1427.ico")
        Me.ImageList1.Images.SetKeyName(29, "0098.ico")
        Me.ImageList1.Images.SetKeyName(30, "book_i.ico")
        Me.ImageList1.Images.SetKeyName(31, "tube.ico")
        Me.ImageList1.Images.SetKeyName(32, "megaphone.ico")
        Me.ImageList1.Images.SetKeyName(33, "Objects.png")
        Me.ImageList1.Images.SetKeyName(34, "Volume Manager.ico")
        Me.ImageList1.Images.SetKeyName(35, "HP-Keyboard-32x32.png")
        Me.ImageList1.Images.SetKeyName(36, "accessibilitycpl.dll_I0144_0409.ico")
        Me.ImageList1.Images.SetKeyName(37, "(COMBO) WIRELESS OPTICAL D.png")
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VScrollBar1.Location = New System.Drawing.Point(605, 75)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(49, 414)
        Me.VScrollBar1.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.LabDescrizione)
        Me.Panel1.Controls.Add(Me.LabPrzLib)
        Me.Panel1.Controls.Add(Me.TxtEnter)
        Me.Panel1.Controls.Add(Me.LabQu)
        Me.Panel1.Controls.Add(Me.LabPrezzo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LabTot)
        Me.Panel1.Location = New System.Drawing.Point(732, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(269, 194)
        Me.Panel1.TabIndex = 6
        '
        'LabDescrizione
        '
        Me.LabDescrizione.BackColor = System.Drawing.Color.Black
        Me.LabDescrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabDescrizione.ForeColor = System.Drawing.Color.Yellow
        Me.LabDescrizione.Location = New System.Drawing.Point(4, 89)
        Me.LabDescrizione.Name = "LabDescrizione"
        Me.LabDescrizione.Size = New System.Drawing.Size(253, 34)
        Me.LabDescrizione.TabIndex = 3
        '
        'LabPrzLib
        '
        Me.LabPrzLib.BackColor = System.Drawing.Color.Black
        Me.LabPrzLib.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPrzLib.ForeColor = System.Drawing.Color.Yellow
        Me.LabPrzLib.Location = New System.Drawing.Point(161, 168)
        Me.LabPrzLib.Name = "LabPrzLib"
        Me.LabPrzLib.Size = New System.Drawing.Size(106, 24)
        Me.LabPrzLib.TabIndex = 5
        Me.LabPrzLib.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtEnter
        '
        Me.TxtEnter.BackColor = System.Drawing.SystemColors.WindowText
        Me.TxtEnter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtEnter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEnter.ForeColor = System.Drawing.Color.Ivory
        Me.TxtEnter.Location = New System.Drawing.Point(128, 3)
        Me.TxtEnter.Name = "TxtEnter"
        Me.TxtEnter.Size = New System.Drawing.Size(141, 14)
        Me.TxtEnter.TabIndex = 0
        Me.TxtEnter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabQu
        '
        Me.LabQu.BackColor = System.Drawing.Color.Black
        Me.LabQu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabQu.ForeColor = System.Drawing.Color.Yellow
        Me.LabQu.Location = New System.Drawing.Point(10, 176)
        Me.LabQu.Name = "LabQu"
        Me.LabQu.Size = New System.Drawing.Size(106, 16)
        Me.LabQu.TabIndex = 4
        Me.LabQu.Text = "Qu.0"
        '
        'LabPrezzo
        '
        Me.LabPrezzo.BackColor = System.Drawing.Color.Black
        Me.LabPrezzo.Font = New System.Drawing.Font("Arial Black", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPrezzo.ForeColor = System.Drawing.Color.Lime
        Me.LabPrezzo.Location = New System.Drawing.Point(2, 89)
        Me.LabPrezzo.Name = "LabPrezzo"
        Me.LabPrezzo.Size = New System.Drawing.Size(269, 103)
        Me.LabPrezzo.TabIndex = 2
        Me.LabPrezzo.Text = "0,00"
        Me.LabPrezzo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Lime
        Me.Label2.Location = New System.Drawing.Point(14, -1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "TOTALE"
        '
        'LabTot
        '
        Me.LabTot.BackColor = System.Drawing.Color.Black
        Me.LabTot.Font = New System.Drawing.Font("Arial Black", 48.0!, System.Drawing.FontStyle.Bold)
        Me.LabTot.ForeColor = System.Drawing.Color.Lime
        Me.LabTot.Location = New System.Drawing.Point(2, 1)
        Me.LabTot.Name = "LabTot"
        Me.LabTot.Size = New System.Drawing.Size(269, 88)
        Me.LabTot.TabIndex = 0
        Me.LabTot.Text = "0,00"
        Me.LabTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.Ivory
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(653, 556)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(349, 158)
        Me.ListView1.TabIndex = 9
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descrizione"
        Me.ColumnHeader2.Width = 180
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Qu."
        Me.ColumnHeader3.Width = 38
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Prz"
        Me.ColumnHeader4.Width = 43
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Tot"
        Me.ColumnHeader5.Width = 50
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel3.Controls.Add(Me.TxtEtichettaCatego)
        Me.Panel3.Controls.Add(Me.CsButt06)
        Me.Panel3.Controls.Add(Me.CsButt05)
        Me.Panel3.Controls.Add(Me.CsButt04)
        Me.Panel3.Controls.Add(Me.CsButt03)
        Me.Panel3.Controls.Add(Me.CsButt02)
        Me.Panel3.Controls.Add(Me.CsButt01)
        Me.Panel3.Controls.Add(Me.Button17)
        Me.Panel3.Location = New System.Drawing.Point(654, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(76, 496)
        Me.Panel3.TabIndex = 10
        '
        'TxtEtichettaCatego
        '
        Me.TxtEtichettaCatego.BackColor = System.Drawing.Color.Yellow
        Me.TxtEtichettaCatego.Location = New System.Drawing.Point(0, 68)
        Me.TxtEtichettaCatego.Multiline = True
        Me.TxtEtichettaCatego.Name = "TxtEtichettaCatego"
        Me.TxtEtichettaCatego.Size = New System.Drawing.Size(80, 34)
        Me.TxtEtichettaCatego.TabIndex = 20
        Me.TxtEtichettaCatego.Visible = False
        '
        'CsButt06
        '
        Me.CsButt06.AllowDrop = True
        Me.CsButt06.BackColor = System.Drawing.Color.Transparent
        Me.CsButt06.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt06.FlatAppearance.BorderSize = 3
        Me.CsButt06.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CsButt06.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MintCream
        Me.CsButt06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt06.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt06.ImageList = Me.ImgCatego
        Me.CsButt06.Location = New System.Drawing.Point(0, 344)
        Me.CsButt06.Name = "CsButt06"
        Me.CsButt06.Size = New System.Drawing.Size(76, 72)
        Me.CsButt06.TabIndex = 19
        Me.CsButt06.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt06.UseVisualStyleBackColor = False
        '
        'ImgCatego
        '
        Me.ImgCatego.ImageStream = CType(resources.GetObject("ImgCatego.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCatego.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgCatego.Images.SetKeyName(0, "coffeecup.ico")
        Me.ImgCatego.Images.SetKeyName(1, "Ham 2.ico")
        Me.ImgCatego.Images.SetKeyName(2, "Wine.ico")
        Me.ImgCatego.Images.SetKeyName(3, "Folk.ico")
        Me.ImgCatego.Images.SetKeyName(4, "spaghetti.gif")
        Me.ImgCatego.Images.SetKeyName(5, "Drink.ico")
        Me.ImgCatego.Images.SetKeyName(6, "BEER.png")
        Me.ImgCatego.Images.SetKeyName(7, "Cherry Pie.ico")
        Me.ImgCatego.Images.SetKeyName(8, "cheeseburger.gif")
        Me.ImgCatego.Images.SetKeyName(9, "coffeebean.png")
        Me.ImgCatego.Images.SetKeyName(10, "cocktail.ico")
        Me.ImgCatego.Images.SetKeyName(11, "cod_battle.gif")
        Me.ImgCatego.Images.SetKeyName(12, "cola.gif")
        Me.ImgCatego.Images.SetKeyName(13, "Pizza.ico")
        Me.ImgCatego.Images.SetKeyName(14, "Salad.ico")
        Me.ImgCatego.Images.SetKeyName(15, "tako.gif")
        Me.ImgCatego.Images.SetKeyName(16, "zuppa.gif")
        Me.ImgCatego.Images.SetKeyName(17, "Eskimo Pie.ico")
        Me.ImgCatego.Images.SetKeyName(18, "Ice Cream.ico")
        Me.ImgCatego.Images.SetKeyName(19, "panino.gif")
        Me.ImgCatego.Images.SetKeyName(20, "pasta_al_sugo.gif")
        Me.ImgCatego.Images.SetKeyName(21, "patatine.gif")
        Me.ImgCatego.Images.SetKeyName(22, "Pizza Slice.ico")
        Me.ImgCatego.Images.SetKeyName(23, "0089.ico")
        Me.ImgCatego.Images.SetKeyName(24, "0704.ico")
        Me.ImgCatego.Images.SetKeyName(25, "0714.ico")
        Me.ImgCatego.Images.SetKeyName(26, "1039.ico")
        Me.ImgCatego.Images.SetKeyName(27, "0435291238d381.png")
        Me.ImgCatego.Images.SetKeyName(28, "Batteries.ico")
        Me.ImgCatego.Images.SetKeyName(29, "Blue Spool.ico")
        Me.ImgCatego.Images.SetKeyName(30, "bottle.png")
        Me.ImgCatego.Images.SetKeyName(31, "brush1.png")
        Me.ImgCatego.Images.SetKeyName(32, "brush2.png")
        Me.ImgCatego.Images.SetKeyName(33, "carabiner.png")
        Me.ImgCatego.Images.SetKeyName(34, "certificate.png")
        Me.ImgCatego.Images.SetKeyName(35, "chair-256.png")
        Me.ImgCatego.Images.SetKeyName(36, "Chair.ico")
        Me.ImgCatego.Images.SetKeyName(37, "Chelidoniun Japonicum.ico")
        Me.ImgCatego.Images.SetKeyName(38, "cookies.png")
        Me.ImgCatego.Images.SetKeyName(39, "doctor.png")
        Me.ImgCatego.Images.SetKeyName(40, "Extinguisher.ico")
        Me.ImgCatego.Images.SetKeyName(41, "factory.png")
        Me.ImgCatego.Images.SetKeyName(42, "goblet_gold.png")
        Me.ImgCatego.Images.SetKeyName(43, "hammer.png")
        Me.ImgCatego.Images.SetKeyName(44, "news.png")
        Me.ImgCatego.Images.SetKeyName(45, "nut_and_bolt.png")
        Me.ImgCatego.Images.SetKeyName(46, "palette2.png")
        Me.ImgCatego.Images.SetKeyName(47, "paperclip.png")
        Me.ImgCatego.Images.SetKeyName(48, "pencil.png")
        Me.ImgCatego.Images.SetKeyName(49, "pens.png")
        Me.ImgCatego.Images.SetKeyName(50, "pill_red.png")
        Me.ImgCatego.Images.SetKeyName(51, "playingcard.png")
        Me.ImgCatego.Images.SetKeyName(52, "product2.png")
        Me.ImgCatego.Images.SetKeyName(53, "product.png")
        Me.ImgCatego.Images.SetKeyName(54, "shoppingcart.png")
        Me.ImgCatego.Images.SetKeyName(55, "shoppingcart_full.png")
        Me.ImgCatego.Images.SetKeyName(56, "soccer ball.ico")
        Me.ImgCatego.Images.SetKeyName(57, "star_green.png")
        Me.ImgCatego.Images.SetKeyName(58, "star_red.png")
        Me.ImgCatego.Images.SetKeyName(59, "star_yellow.png")
        Me.ImgCatego.Images.SetKeyName(60, "telephone.png")
        Me.ImgCatego.Images.SetKeyName(61, "The Tree.ico")
        Me.ImgCatego.Images.SetKeyName(62, "Tools 2.gif")
        Me.ImgCatego.Images.SetKeyName(63, "Tools 3.gif")
        Me.ImgCatego.Images.SetKeyName(64, "Trophy.ico")
        Me.ImgCatego.Images.SetKeyName(65, "tube.png")
        Me.ImgCatego.Images.SetKeyName(66, "wrench.png")
        Me.ImgCatego.Images.SetKeyName(67, "wheel.png")
        Me.ImgCatego.Images.SetKeyName(68, "Blue Bug.ico")
        Me.ImgCatego.Images.SetKeyName(69, "Dodge Viper.ico")
        Me.ImgCatego.Images.SetKeyName(70, "Electra Glide 2.ico")
        Me.ImgCatego.Images.SetKeyName(71, "key2.png")
        Me.ImgCatego.Images.SetKeyName(72, "keys.png")
        Me.ImgCatego.Images.SetKeyName(73, "Moving Van.ico")
        Me.ImgCatego.Images.SetKeyName(74, "sunshade.ico")
        Me.ImgCatego.Images.SetKeyName(75, "autosave.ico")
        Me.ImgCatego.Images.SetKeyName(76, "bag.ico")
        Me.ImgCatego.Images.SetKeyName(77, "boy.ico")
        Me.ImgCatego.Images.SetKeyName(78, "bucket.ico")
        Me.ImgCatego.Images.SetKeyName(79, "crab.ico")
        Me.ImgCatego.Images.SetKeyName(80, "girl.ico")
        Me.ImgCatego.Images.SetKeyName(81, "icecream.ico")
        Me.ImgCatego.Images.SetKeyName(82, "lifeguard.ico")
        Me.ImgCatego.Images.SetKeyName(83, "shark.ico")
        Me.ImgCatego.Images.SetKeyName(84, "shell.ico")
        Me.ImgCatego.Images.SetKeyName(85, "slipper1.ico")
        Me.ImgCatego.Images.SetKeyName(86, "slipper2.ico")
        Me.ImgCatego.Images.SetKeyName(87, "starfish.ico")
        Me.ImgCatego.Images.SetKeyName(88, "sun.ico")
        Me.ImgCatego.Images.SetKeyName(89, "Matches Wood.ico")
        Me.ImgCatego.Images.SetKeyName(90, "044e8d49f0be61.png")
        Me.ImgCatego.Images.SetKeyName(91, "044e8d49f09c9f.png")
        Me.ImgCatego.Images.SetKeyName(92, "marlbor0.ico")
        Me.ImgCatego.Images.SetKeyName(93, "Matches Paper.ico")
        Me.ImgCatego.Images.SetKeyName(94, "Read Me 16.ico")
        Me.ImgCatego.Images.SetKeyName(95, "address_book.png")
        Me.ImgCatego.Images.SetKeyName(96, "book_blue.png")
        Me.ImgCatego.Images.SetKeyName(97, "book_red.png")
        Me.ImgCatego.Images.SetKeyName(98, "book_yellow.png")
        Me.ImgCatego.Images.SetKeyName(99, "books.png")
        Me.ImgCatego.Images.SetKeyName(100, "videocamera.png")
        Me.ImgCatego.Images.SetKeyName(101, "044e8d4a2cec68.png")
        Me.ImgCatego.Images.SetKeyName(102, "camera2.png")
        Me.ImgCatego.Images.SetKeyName(103, "cd_gold.png")
        Me.ImgCatego.Images.SetKeyName(104, "cd_music.png")
        Me.ImgCatego.Images.SetKeyName(105, "FiestaRed.ico")
        Me.ImgCatego.Images.SetKeyName(106, "loudspeaker2.png")
        Me.ImgCatego.Images.SetKeyName(107, "mobilephone1.png")
        Me.ImgCatego.Images.SetKeyName(108, "mobilephone2.png")
        Me.ImgCatego.Images.SetKeyName(109, "movie.png")
        Me.ImgCatego.Images.SetKeyName(110, "music.png")
        Me.ImgCatego.Images.SetKeyName(111, "photo_portrait.png")
        Me.ImgCatego.Images.SetKeyName(112, "radio.png")
        Me.ImgCatego.Images.SetKeyName(113, "record.png")
        Me.ImgCatego.Images.SetKeyName(114, "tape.png")
        Me.ImgCatego.Images.SetKeyName(115, "trumpet-48x48x8b.gif")
        Me.ImgCatego.Images.SetKeyName(116, "trumpet-48x48x32b.png")
        Me.ImgCatego.Images.SetKeyName(117, "Pottery D.ico")
        Me.ImgCatego.Images.SetKeyName(118, "alarmclock.png")
        Me.ImgCatego.Images.SetKeyName(119, "coffee_machine-256.png")
        Me.ImgCatego.Images.SetKeyName(120, "orologio.gif")
        Me.ImgCatego.Images.SetKeyName(121, "Pottery B.ico")
        Me.ImgCatego.Images.SetKeyName(122, "Pottery C.ico")
        Me.ImgCatego.Images.SetKeyName(123, "UNDIES.ico")
        Me.ImgCatego.Images.SetKeyName(124, "04352914f7b7f4.png")
        Me.ImgCatego.Images.SetKeyName(125, "Coat Hanger.ico")
        Me.ImgCatego.Images.SetKeyName(126, "cut.png")
        Me.ImgCatego.Images.SetKeyName(127, "hat_green.png")
        Me.ImgCatego.Images.SetKeyName(128, "Nerd Shirt.ico")
        Me.ImgCatego.Images.SetKeyName(129, "Rolex Oyster.ico")
        Me.ImgCatego.Images.SetKeyName(130, "Shades.ico")
        Me.ImgCatego.Images.SetKeyName(131, "Thimble.ico")
        '
        'CsButt05
        '
        Me.CsButt05.AllowDrop = True
        Me.CsButt05.BackColor = System.Drawing.Color.Transparent
        Me.CsButt05.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt05.FlatAppearance.BorderSize = 3
        Me.CsButt05.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CsButt05.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MintCream
        Me.CsButt05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt05.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt05.ImageList = Me.ImgCatego
        Me.CsButt05.Location = New System.Drawing.Point(0, 275)
        Me.CsButt05.Name = "CsButt05"
        Me.CsButt05.Size = New System.Drawing.Size(76, 72)
        Me.CsButt05.TabIndex = 18
        Me.CsButt05.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt05.UseVisualStyleBackColor = False
        '
        'CsButt04
        '
        Me.CsButt04.AllowDrop = True
        Me.CsButt04.BackColor = System.Drawing.Color.Transparent
        Me.CsButt04.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt04.FlatAppearance.BorderSize = 3
        Me.CsButt04.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CsButt04.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.CsButt04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt04.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt04.ImageList = Me.ImgCatego
        Me.CsButt04.Location = New System.Drawing.Point(0, 206)
        Me.CsButt04.Name = "CsButt04"
        Me.CsButt04.Size = New System.Drawing.Size(76, 72)
        Me.CsButt04.TabIndex = 17
        Me.CsButt04.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt04.UseVisualStyleBackColor = False
        '
        'CsButt03
        '
        Me.CsButt03.AllowDrop = True
        Me.CsButt03.BackColor = System.Drawing.Color.Transparent
        Me.CsButt03.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt03.FlatAppearance.BorderSize = 3
        Me.CsButt03.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CsButt03.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MintCream
        Me.CsButt03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt03.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt03.ImageList = Me.ImgCatego
        Me.CsButt03.Location = New System.Drawing.Point(0, 137)
        Me.CsButt03.Name = "CsButt03"
        Me.CsButt03.Size = New System.Drawing.Size(76, 72)
        Me.CsButt03.TabIndex = 16
        Me.CsButt03.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt03.UseVisualStyleBackColor = False
        '
        'CsButt02
        '
        Me.CsButt02.AllowDrop = True
        Me.CsButt02.BackColor = System.Drawing.Color.Transparent
        Me.CsButt02.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt02.FlatAppearance.BorderSize = 3
        Me.CsButt02.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Blue
        Me.CsButt02.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGreen
        Me.CsButt02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt02.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt02.ImageList = Me.ImgCatego
        Me.CsButt02.Location = New System.Drawing.Point(0, 68)
        Me.CsButt02.Name = "CsButt02"
        Me.CsButt02.Size = New System.Drawing.Size(76, 72)
        Me.CsButt02.TabIndex = 15
        Me.CsButt02.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt02.UseVisualStyleBackColor = False
        '
        'CsButt01
        '
        Me.CsButt01.AllowDrop = True
        Me.CsButt01.BackColor = System.Drawing.Color.Transparent
        Me.CsButt01.FlatAppearance.BorderColor = System.Drawing.Color.Gold
        Me.CsButt01.FlatAppearance.BorderSize = 3
        Me.CsButt01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CsButt01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.MintCream
        Me.CsButt01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CsButt01.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CsButt01.ImageList = Me.ImgCatego
        Me.CsButt01.Location = New System.Drawing.Point(0, 0)
        Me.CsButt01.Name = "CsButt01"
        Me.CsButt01.Size = New System.Drawing.Size(76, 71)
        Me.CsButt01.TabIndex = 14
        Me.CsButt01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CsButt01.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.DeepSkyBlue
        Me.Button17.FlatAppearance.BorderSize = 2
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(0, 422)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(76, 72)
        Me.Button17.TabIndex = 13
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button17.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "mortadella.ico")
        Me.ImageList2.Images.SetKeyName(1, "0675.ico")
        Me.ImageList2.Images.SetKeyName(2, "04352914f7b7f4.png")
        Me.ImageList2.Images.SetKeyName(3, "BEER.png")
        Me.ImageList2.Images.SetKeyName(4, "cocktail.ico")
        Me.ImageList2.Images.SetKeyName(5, "cup.png")
        Me.ImageList2.Images.SetKeyName(6, "marlbor0.ico")
        Me.ImageList2.Images.SetKeyName(7, "news.png")
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel4.Controls.Add(Me.TxtEtichettaSottoCatego)
        Me.Panel4.Controls.Add(Me.BSottoCatLeft)
        Me.Panel4.Controls.Add(Me.BSottoCat1)
        Me.Panel4.Controls.Add(Me.BSottoCat4)
        Me.Panel4.Controls.Add(Me.BSottoCat7)
        Me.Panel4.Controls.Add(Me.BSottoCat2)
        Me.Panel4.Controls.Add(Me.BSottoCat5)
        Me.Panel4.Controls.Add(Me.BSottoCat8)
        Me.Panel4.Controls.Add(Me.BSottoCat3)
        Me.Panel4.Controls.Add(Me.BSottoCat6)
        Me.Panel4.Controls.Add(Me.BSottoCatRight)
        Me.Panel4.Location = New System.Drawing.Point(2, 554)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(357, 175)
        Me.Panel4.TabIndex = 12
        '
        'TxtEtichettaSottoCatego
        '
        Me.TxtEtichettaSottoCatego.BackColor = System.Drawing.Color.Yellow
        Me.TxtEtichettaSottoCatego.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEtichettaSottoCatego.Location = New System.Drawing.Point(7, 14)
        Me.TxtEtichettaSottoCatego.Multiline = True
        Me.TxtEtichettaSottoCatego.Name = "TxtEtichettaSottoCatego"
        Me.TxtEtichettaSottoCatego.Size = New System.Drawing.Size(112, 29)
        Me.TxtEtichettaSottoCatego.TabIndex = 21
        Me.TxtEtichettaSottoCatego.Visible = False
        '
        'BSottoCatLeft
        '
        Me.BSottoCatLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCatLeft.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCatLeft.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BSottoCatLeft.BackgroundImage = CType(resources.GetObject("BSottoCatLeft.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCatLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCatLeft.Enabled = False
        Me.BSottoCatLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCatLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCatLeft.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCatLeft.Image = CType(resources.GetObject("BSottoCatLeft.Image"), System.Drawing.Image)
        Me.BSottoCatLeft.Location = New System.Drawing.Point(-13, 114)
        Me.BSottoCatLeft.Name = "BSottoCatLeft"
        Me.BSottoCatLeft.Size = New System.Drawing.Size(63, 55)
        Me.BSottoCatLeft.TabIndex = 13
        Me.BSottoCatLeft.UseVisualStyleBackColor = False
        '
        'BSottoCat1
        '
        Me.BSottoCat1.AllowDrop = True
        Me.BSottoCat1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat1.BackgroundImage = CType(resources.GetObject("BSottoCat1.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat1.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat1.Image = CType(resources.GetObject("BSottoCat1.Image"), System.Drawing.Image)
        Me.BSottoCat1.Location = New System.Drawing.Point(-13, 4)
        Me.BSottoCat1.Name = "BSottoCat1"
        Me.BSottoCat1.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat1.TabIndex = 10
        Me.BSottoCat1.Text = "Button30"
        Me.BSottoCat1.UseVisualStyleBackColor = True
        '
        'BSottoCat4
        '
        Me.BSottoCat4.AllowDrop = True
        Me.BSottoCat4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat4.BackgroundImage = CType(resources.GetObject("BSottoCat4.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat4.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat4.Image = CType(resources.GetObject("BSottoCat4.Image"), System.Drawing.Image)
        Me.BSottoCat4.Location = New System.Drawing.Point(-1, 59)
        Me.BSottoCat4.Name = "BSottoCat4"
        Me.BSottoCat4.Size = New System.Drawing.Size(115, 55)
        Me.BSottoCat4.TabIndex = 7
        Me.BSottoCat4.Text = "Button27"
        Me.BSottoCat4.UseVisualStyleBackColor = True
        '
        'BSottoCat7
        '
        Me.BSottoCat7.AllowDrop = True
        Me.BSottoCat7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat7.AutoEllipsis = True
        Me.BSottoCat7.BackgroundImage = CType(resources.GetObject("BSottoCat7.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat7.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat7.Image = CType(resources.GetObject("BSottoCat7.Image"), System.Drawing.Image)
        Me.BSottoCat7.Location = New System.Drawing.Point(115, 114)
        Me.BSottoCat7.Name = "BSottoCat7"
        Me.BSottoCat7.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat7.TabIndex = 4
        Me.BSottoCat7.Text = "CARTOLERIA E LIBRI"
        Me.BSottoCat7.UseVisualStyleBackColor = True
        '
        'BSottoCat2
        '
        Me.BSottoCat2.AllowDrop = True
        Me.BSottoCat2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat2.BackgroundImage = CType(resources.GetObject("BSottoCat2.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat2.Image = My.Resources.Resources.spazio03
        Me.BSottoCat2.Location = New System.Drawing.Point(115, 4)
        Me.BSottoCat2.Name = "BSottoCat2"
        Me.BSottoCat2.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat2.TabIndex = 11
        Me.BSottoCat2.Text = "Button29"
        Me.BSottoCat2.UseVisualStyleBackColor = True
        '
        'BSottoCat5
        '
        Me.BSottoCat5.AllowDrop = True
        Me.BSottoCat5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat5.BackgroundImage = CType(resources.GetObject("BSottoCat5.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat5.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat5.Image = CType(resources.GetObject("BSottoCat5.Image"), System.Drawing.Image)
        Me.BSottoCat5.Location = New System.Drawing.Point(115, 59)
        Me.BSottoCat5.Name = "BSottoCat5"
        Me.BSottoCat5.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat5.TabIndex = 8
        Me.BSottoCat5.Text = "Bibite"
        Me.BSottoCat5.UseVisualStyleBackColor = True
        '
        'BSottoCat8
        '
        Me.BSottoCat8.AllowDrop = True
        Me.BSottoCat8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat8.BackgroundImage = CType(resources.GetObject("BSottoCat8.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat8.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat8.Image = CType(resources.GetObject("BSottoCat8.Image"), System.Drawing.Image)
        Me.BSottoCat8.Location = New System.Drawing.Point(243, 114)
        Me.BSottoCat8.Name = "BSottoCat8"
        Me.BSottoCat8.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat8.TabIndex = 5
        Me.BSottoCat8.Text = "Button23"
        Me.BSottoCat8.UseVisualStyleBackColor = True
        '
        'BSottoCat3
        '
        Me.BSottoCat3.AllowDrop = True
        Me.BSottoCat3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BSottoCat3.BackgroundImage = CType(resources.GetObject("BSottoCat3.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat3.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat3.Image = My.Resources.Resources.spazio03
        Me.BSottoCat3.Location = New System.Drawing.Point(243, 4)
        Me.BSottoCat3.Name = "BSottoCat3"
        Me.BSottoCat3.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat3.TabIndex = 12
        Me.BSottoCat3.Text = "Caffetteria"
        Me.BSottoCat3.UseVisualStyleBackColor = False
        '
        'BSottoCat6
        '
        Me.BSottoCat6.AllowDrop = True
        Me.BSottoCat6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCat6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCat6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BSottoCat6.BackgroundImage = CType(resources.GetObject("BSottoCat6.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCat6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCat6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCat6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCat6.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCat6.Image = CType(resources.GetObject("BSottoCat6.Image"), System.Drawing.Image)
        Me.BSottoCat6.Location = New System.Drawing.Point(243, 59)
        Me.BSottoCat6.Name = "BSottoCat6"
        Me.BSottoCat6.Size = New System.Drawing.Size(127, 55)
        Me.BSottoCat6.TabIndex = 9
        Me.BSottoCat6.Text = "Button25"
        Me.BSottoCat6.UseVisualStyleBackColor = False
        '
        'BSottoCatRight
        '
        Me.BSottoCatRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BSottoCatRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BSottoCatRight.BackColor = System.Drawing.Color.PaleTurquoise
        Me.BSottoCatRight.BackgroundImage = CType(resources.GetObject("BSottoCatRight.BackgroundImage"), System.Drawing.Image)
        Me.BSottoCatRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BSottoCatRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BSottoCatRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSottoCatRight.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.BSottoCatRight.Image = CType(resources.GetObject("BSottoCatRight.Image"), System.Drawing.Image)
        Me.BSottoCatRight.Location = New System.Drawing.Point(48, 114)
        Me.BSottoCatRight.Name = "BSottoCatRight"
        Me.BSottoCatRight.Size = New System.Drawing.Size(66, 55)
        Me.BSottoCatRight.TabIndex = 6
        Me.BSottoCatRight.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel5.Controls.Add(Me.ToolBar3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1005, 55)
        Me.Panel5.TabIndex = 18
        '
        'ToolBar3
        '
        Me.ToolBar3.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar3.AutoSize = False
        Me.ToolBar3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar3.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton21, Me.ToolBarButton22, Me.ToolBarButton23, Me.ToolBarButton24, Me.ToolBarButton25, Me.ToolBarButton26, Me.ToolBarButton27, Me.ToolBarButton28, Me.ToolBarButton29, Me.ToolBarButton2, Me.ToolBarButton1, Me.ToolBarButton3, Me.ToolBarButton30, Me.ToolBarButton31, Me.ToolBarButton4, Me.ToolBarButton32, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton33, Me.ToolBarButton8, Me.ToolBarButton34, Me.ToolBarButton35})
        Me.ToolBar3.ButtonSize = New System.Drawing.Size(76, 55)
        Me.ToolBar3.DropDownArrows = True
        Me.ToolBar3.ImageList = Me.ImageList1
        Me.ToolBar3.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.ShowToolTips = True
        Me.ToolBar3.Size = New System.Drawing.Size(1005, 55)
        Me.ToolBar3.TabIndex = 18
        '
        'ToolBarButton21
        '
        Me.ToolBarButton21.ImageIndex = 5
        Me.ToolBarButton21.Name = "ToolBarButton21"
        Me.ToolBarButton21.Text = "Home"
        '
        'ToolBarButton22
        '
        Me.ToolBarButton22.Name = "ToolBarButton22"
        Me.ToolBarButton22.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton23
        '
        Me.ToolBarButton23.ImageIndex = 2
        Me.ToolBarButton23.Name = "ToolBarButton23"
        Me.ToolBarButton23.Text = "Operatori"
        '
        'ToolBarButton24
        '
        Me.ToolBarButton24.Enabled = False
        Me.ToolBarButton24.ImageIndex = 20
        Me.ToolBarButton24.Name = "ToolBarButton24"
        Me.ToolBarButton24.Text = "Fidelity"
        '
        'ToolBarButton25
        '
        Me.ToolBarButton25.Enabled = False
        Me.ToolBarButton25.ImageIndex = 16
        Me.ToolBarButton25.Name = "ToolBarButton25"
        Me.ToolBarButton25.Text = "Credito"
        '
        'ToolBarButton26
        '
        Me.ToolBarButton26.Name = "ToolBarButton26"
        Me.ToolBarButton26.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton27
        '
        Me.ToolBarButton27.ImageIndex = 4
        Me.ToolBarButton27.Name = "ToolBarButton27"
        Me.ToolBarButton27.Text = "Magazzino"
        '
        'ToolBarButton28
        '
        Me.ToolBarButton28.ImageIndex = 19
        Me.ToolBarButton28.Name = "ToolBarButton28"
        Me.ToolBarButton28.Text = "Movimenti"
        '
        'ToolBarButton29
        '
        Me.ToolBarButton29.ImageIndex = 18
        Me.ToolBarButton29.Name = "ToolBarButton29"
        Me.ToolBarButton29.Text = "Documenti"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 30
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Collezioni"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = False
        Me.ToolBarButton3.ImageIndex = 13
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Text = "Reso"
        '
        'ToolBarButton30
        '
        Me.ToolBarButton30.Name = "ToolBarButton30"
        Me.ToolBarButton30.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton31
        '
        Me.ToolBarButton31.ImageIndex = 1
        Me.ToolBarButton31.Name = "ToolBarButton31"
        Me.ToolBarButton31.Text = "Impostazioni"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 25
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Text = "Help"
        '
        'ToolBarButton32
        '
        Me.ToolBarButton32.Name = "ToolBarButton32"
        Me.ToolBarButton32.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 27
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Text = "Chiusura"
        Me.ToolBarButton5.ToolTipText = "Chiudi Cassa - Misuratore Fiscale"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 28
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton7.Text = "Blocca Sp."
        Me.ToolBarButton7.ToolTipText = "Blocca spostamento icone nel touch"
        '
        'ToolBarButton33
        '
        Me.ToolBarButton33.ImageIndex = 29
        Me.ToolBarButton33.Name = "ToolBarButton33"
        Me.ToolBarButton33.Text = "Riduci a Ico"
        Me.ToolBarButton33.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton34
        '
        Me.ToolBarButton34.ImageIndex = 36
        Me.ToolBarButton34.Name = "ToolBarButton34"
        Me.ToolBarButton34.Text = "Tastiera"
        '
        'ToolBarButton35
        '
        Me.ToolBarButton35.Name = "ToolBarButton35"
        Me.ToolBarButton35.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel6.Controls.Add(Me.Button21)
        Me.Panel6.Controls.Add(Me.Button19)
        Me.Panel6.Controls.Add(Me.Button32)
        Me.Panel6.Controls.Add(Me.Button34)
        Me.Panel6.Controls.Add(Me.Button33)
        Me.Panel6.Controls.Add(Me.Button31)
        Me.Panel6.Location = New System.Drawing.Point(1, 498)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(433, 53)
        Me.Panel6.TabIndex = 19
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button21.Location = New System.Drawing.Point(33, 0)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(69, 56)
        Me.Button21.TabIndex = 28
        Me.Button21.Text = "Annulla"
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.ImageIndex = 24
        Me.Button19.ImageList = Me.ImageList1
        Me.Button19.Location = New System.Drawing.Point(100, 0)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(69, 56)
        Me.Button19.TabIndex = 27
        Me.Button19.Text = "Listino"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button32.Image = CType(resources.GetObject("Button32.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.Location = New System.Drawing.Point(167, 0)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(69, 56)
        Me.Button32.TabIndex = 24
        Me.Button32.Text = "Servizio"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button34.Image = CType(resources.GetObject("Button34.Image"), System.Drawing.Image)
        Me.Button34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button34.Location = New System.Drawing.Point(234, 0)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(69, 56)
        Me.Button34.TabIndex = 25
        Me.Button34.Text = "Sospendi"
        Me.Button34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button33.Location = New System.Drawing.Point(300, 0)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(69, 56)
        Me.Button33.TabIndex = 26
        Me.Button33.Text = "C.Interno"
        Me.Button33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button31.Enabled = False
        Me.Button31.Image = CType(resources.GetObject("Button31.Image"), System.Drawing.Image)
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button31.Location = New System.Drawing.Point(364, 0)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(69, 56)
        Me.Button31.TabIndex = 23
        Me.Button31.Text = "Preconto"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.LabStato)
        Me.Panel7.Location = New System.Drawing.Point(5, 55)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(647, 18)
        Me.Panel7.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoEllipsis = True
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Olive
        Me.Label8.Location = New System.Drawing.Point(415, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(229, 16)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "27 Dicembre 2007 - 15:30"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabStato
        '
        Me.LabStato.AutoSize = True
        Me.LabStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabStato.ForeColor = System.Drawing.Color.Olive
        Me.LabStato.Location = New System.Drawing.Point(3, 3)
        Me.LabStato.Name = "LabStato"
        Me.LabStato.Size = New System.Drawing.Size(382, 13)
        Me.LabStato.TabIndex = 38
        Me.LabStato.Text = "Operatore: GENOVEFFA - Listino: DETTAGLIO - N.Tran. 1045 - Imp. €.1560,00"
        '
        'PanelListini
        '
        Me.PanelListini.Controls.Add(Me.ButtList8)
        Me.PanelListini.Controls.Add(Me.ButtList7)
        Me.PanelListini.Controls.Add(Me.ButtList6)
        Me.PanelListini.Controls.Add(Me.ButtList5)
        Me.PanelListini.Controls.Add(Me.ButtList4)
        Me.PanelListini.Controls.Add(Me.ButtList3)
        Me.PanelListini.Controls.Add(Me.ButtList2)
        Me.PanelListini.Controls.Add(Me.ButtList1)
        Me.PanelListini.Location = New System.Drawing.Point(106, 51)
        Me.PanelListini.Name = "PanelListini"
        Me.PanelListini.Size = New System.Drawing.Size(204, 476)
        Me.PanelListini.TabIndex = 38
        Me.PanelListini.Visible = False
        '
        'ButtList8
        '
        Me.ButtList8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList8.FlatAppearance.BorderSize = 4
        Me.ButtList8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList8.Location = New System.Drawing.Point(3, 4)
        Me.ButtList8.Name = "ButtList8"
        Me.ButtList8.Size = New System.Drawing.Size(198, 57)
        Me.ButtList8.TabIndex = 7
        Me.ButtList8.Text = "DETTAGLIO"
        Me.ButtList8.UseVisualStyleBackColor = True
        '
        'ButtList7
        '
        Me.ButtList7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList7.FlatAppearance.BorderSize = 4
        Me.ButtList7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList7.Location = New System.Drawing.Point(3, 63)
        Me.ButtList7.Name = "ButtList7"
        Me.ButtList7.Size = New System.Drawing.Size(198, 57)
        Me.ButtList7.TabIndex = 6
        Me.ButtList7.Text = "DETTAGLIO"
        Me.ButtList7.UseVisualStyleBackColor = True
        '
        'ButtList6
        '
        Me.ButtList6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList6.FlatAppearance.BorderSize = 4
        Me.ButtList6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList6.Location = New System.Drawing.Point(3, 122)
        Me.ButtList6.Name = "ButtList6"
        Me.ButtList6.Size = New System.Drawing.Size(198, 57)
        Me.ButtList6.TabIndex = 5
        Me.ButtList6.Text = "DETTAGLIO"
        Me.ButtList6.UseVisualStyleBackColor = True
        '
        'ButtList5
        '
        Me.ButtList5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList5.FlatAppearance.BorderSize = 4
        Me.ButtList5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList5.Location = New System.Drawing.Point(3, 181)
        Me.ButtList5.Name = "ButtList5"
        Me.ButtList5.Size = New System.Drawing.Size(198, 57)
        Me.ButtList5.TabIndex = 4
        Me.ButtList5.Text = "DETTAGLIO"
        Me.ButtList5.UseVisualStyleBackColor = True
        '
        'ButtList4
        '
        Me.ButtList4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList4.FlatAppearance.BorderSize = 4
        Me.ButtList4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList4.Location = New System.Drawing.Point(3, 240)
        Me.ButtList4.Name = "ButtList4"
        Me.ButtList4.Size = New System.Drawing.Size(198, 57)
        Me.ButtList4.TabIndex = 3
        Me.ButtList4.Text = "DETTAGLIO"
        Me.ButtList4.UseVisualStyleBackColor = True
        '
        'ButtList3
        '
        Me.ButtList3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList3.FlatAppearance.BorderSize = 4
        Me.ButtList3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList3.Location = New System.Drawing.Point(3, 299)
        Me.ButtList3.Name = "ButtList3"
        Me.ButtList3.Size = New System.Drawing.Size(198, 57)
        Me.ButtList3.TabIndex = 2
        Me.ButtList3.Text = "DETTAGLIO"
        Me.ButtList3.UseVisualStyleBackColor = True
        '
        'ButtList2
        '
        Me.ButtList2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList2.FlatAppearance.BorderSize = 4
        Me.ButtList2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList2.Location = New System.Drawing.Point(3, 358)
        Me.ButtList2.Name = "ButtList2"
        Me.ButtList2.Size = New System.Drawing.Size(198, 57)
        Me.ButtList2.TabIndex = 1
        Me.ButtList2.Text = "DETTAGLIO"
        Me.ButtList2.UseVisualStyleBackColor = True
        '
        'ButtList1
        '
        Me.ButtList1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtList1.FlatAppearance.BorderSize = 4
        Me.ButtList1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
        Me.ButtList1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Honeydew
        Me.ButtList1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtList1.Location = New System.Drawing.Point(3, 417)
        Me.ButtList1.Name = "ButtList1"
        Me.ButtList1.Size = New System.Drawing.Size(198, 57)
        Me.ButtList1.TabIndex = 0
        Me.ButtList1.Text = "DETTAGLIO"
        Me.ButtList1.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button36.Enabled = True
        Me.Button36.Image = CType(resources.GetObject("Button36.Image"), System.Drawing.Image)
        Me.Button36.Location = New System.Drawing.Point(543, 648)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(111, 67)
        Me.Button36.TabIndex = 33
        Me.Button36.Text = "Tavoli"
        Me.Button36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button37.Enabled = False
        Me.Button37.Image = CType(resources.GetObject("Button37.Image"), System.Drawing.Image)
        Me.Button37.Location = New System.Drawing.Point(543, 583)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(111, 67)
        Me.Button37.TabIndex = 32
        Me.Button37.Text = "Cerca Articolo"
        Me.Button37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button38.Enabled = False
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.Location = New System.Drawing.Point(434, 648)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(111, 67)
        Me.Button38.TabIndex = 31
        Me.Button38.Text = "Vincite"
        Me.Button38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button35.Enabled = False
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(434, 583)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(111, 67)
        Me.Button35.TabIndex = 29
        Me.Button35.Text = "Crea Documento"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(567, 495)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(87, 89)
        Me.Button22.TabIndex = 20
        Me.Button22.Text = "SubTotale"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.UseVisualStyleBackColor = True
        '
        'ButtonScontrino
        '
        Me.ButtonScontrino.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonScontrino.Image = CType(resources.GetObject("ButtonScontrino.Image"), System.Drawing.Image)
        Me.ButtonScontrino.Location = New System.Drawing.Point(434, 495)
        Me.ButtonScontrino.Name = "ButtonScontrino"
        Me.ButtonScontrino.Size = New System.Drawing.Size(135, 89)
        Me.ButtonScontrino.TabIndex = 11
        Me.ButtonScontrino.Text = "TOTALE"
        Me.ButtonScontrino.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonScontrino.UseVisualStyleBackColor = True
        '
        'MenuPhotoList
        '
        Me.MenuPhotoList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnPhRinomina, Me.ProprietàToolStripMenuItem, Me.NascondiToolStripMenuItem})
        Me.MenuPhotoList.Name = "ContextMenuStrip1"
        Me.MenuPhotoList.ShowItemToolTips = False
        Me.MenuPhotoList.Size = New System.Drawing.Size(175, 70)
        Me.MenuPhotoList.Text = "Seleziona:"
        '
        'MnPhRinomina
        '
        Me.MnPhRinomina.Name = "MnPhRinomina"
        Me.MnPhRinomina.Size = New System.Drawing.Size(174, 22)
        Me.MnPhRinomina.Text = "&Rinomina Etichetta"
        '
        'ProprietàToolStripMenuItem
        '
        Me.ProprietàToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiaImmagineToolStripMenuItem, Me.AcquisisciDaWebCamToolStripMenuItem})
        Me.ProprietàToolStripMenuItem.Name = "ProprietàToolStripMenuItem"
        Me.ProprietàToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ProprietàToolStripMenuItem.Text = "Proprietà"
        '
        'CambiaImmagineToolStripMenuItem
        '
        Me.CambiaImmagineToolStripMenuItem.Name = "CambiaImmagineToolStripMenuItem"
        Me.CambiaImmagineToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CambiaImmagineToolStripMenuItem.Text = "Cambia Immagine"
        '
        'AcquisisciDaWebCamToolStripMenuItem
        '
        Me.AcquisisciDaWebCamToolStripMenuItem.Name = "AcquisisciDaWebCamToolStripMenuItem"
        Me.AcquisisciDaWebCamToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.AcquisisciDaWebCamToolStripMenuItem.Text = "Acquisisci da WebCam"
        '
        'NascondiToolStripMenuItem
        '
        Me.NascondiToolStripMenuItem.Enabled = False
        Me.NascondiToolStripMenuItem.Name = "NascondiToolStripMenuItem"
        Me.NascondiToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.NascondiToolStripMenuItem.Text = "Nascondi"
        '
        'PanelListV
        '
        Me.PanelListV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelListV.Controls.Add(Me.ListView2)
        Me.PanelListV.Controls.Add(Me.Button16)
        Me.PanelListV.Controls.Add(Me.Button23)
        Me.PanelListV.Controls.Add(Me.Button24)
        Me.PanelListV.Controls.Add(Me.Button25)
        Me.PanelListV.Controls.Add(Me.Button26)
        Me.PanelListV.Location = New System.Drawing.Point(1000, 70)
        Me.PanelListV.Name = "PanelListV"
        Me.PanelListV.Size = New System.Drawing.Size(660, 659)
        Me.PanelListV.TabIndex = 37
        Me.PanelListV.Visible = False
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListView2.BackColor = System.Drawing.Color.Ivory
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(6, 4)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(649, 572)
        Me.ListView2.TabIndex = 10
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Descrizione"
        Me.ColumnHeader7.Width = 341
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Qu."
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Prz"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Tot"
        Me.ColumnHeader10.Width = 100
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(3, 577)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(115, 82)
        Me.Button16.TabIndex = 16
        Me.Button16.Text = "Conferma"
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(287, 577)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(173, 82)
        Me.Button23.TabIndex = 15
        Me.Button23.Text = "Cambia Prezzo"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(116, 577)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(173, 82)
        Me.Button24.TabIndex = 14
        Me.Button24.Text = "Rimuovi Articolo"
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.Location = New System.Drawing.Point(557, 577)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(101, 82)
        Me.Button25.TabIndex = 13
        Me.Button25.Text = "Più"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.Location = New System.Drawing.Point(458, 577)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(101, 82)
        Me.Button26.TabIndex = 12
        Me.Button26.Text = "Meno"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TickOrario
        '
        Me.TickOrario.Enabled = True
        Me.TickOrario.Interval = 60000
        '
        'CMenuPrzLib
        '
        Me.CMenuPrzLib.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AToolStripMenuItem})
        Me.CMenuPrzLib.Name = "CMenuPrzLib"
        Me.CMenuPrzLib.Size = New System.Drawing.Size(243, 26)
        Me.CMenuPrzLib.Text = "Cambia Categorie Menu Prezzo Libero"
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.AToolStripMenuItem.Text = "Cambia Categorie Prezzo Libero"
        '
        'Timer1
        '
        Me.Timer1.Interval = 800
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RinominaEtichettaToolStripMenuItem, Me.SpostaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(175, 48)
        '
        'RinominaEtichettaToolStripMenuItem
        '
        Me.RinominaEtichettaToolStripMenuItem.Image = CType(resources.GetObject("RinominaEtichettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RinominaEtichettaToolStripMenuItem.Name = "RinominaEtichettaToolStripMenuItem"
        Me.RinominaEtichettaToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.RinominaEtichettaToolStripMenuItem.Text = "Rinomina Etichetta"
        '
        'SpostaToolStripMenuItem
        '
        Me.SpostaToolStripMenuItem.Image = CType(resources.GetObject("SpostaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostaToolStripMenuItem.Name = "SpostaToolStripMenuItem"
        Me.SpostaToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SpostaToolStripMenuItem.Text = "Sposta"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FatturaToolStripMenuItem, Me.RicevutaToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(120, 48)
        '
        'FatturaToolStripMenuItem
        '
        Me.FatturaToolStripMenuItem.Name = "FatturaToolStripMenuItem"
        Me.FatturaToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.FatturaToolStripMenuItem.Text = "Fattura"
        '
        'RicevutaToolStripMenuItem
        '
        Me.RicevutaToolStripMenuItem.Name = "RicevutaToolStripMenuItem"
        Me.RicevutaToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.RicevutaToolStripMenuItem.Text = "Ricevuta"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(175, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem1.Text = "Rinomina Etichetta"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem2.Text = "Sposta"
        '
        'OpenImg
        '
        Me.OpenImg.Filter = "File di immagini|*.bmp; *.jpg; *.gif"
        Me.OpenImg.Title = "Seleziona Immagine:"
        '
        'PanRistora
        '
        Me.PanRistora.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanRistora.BackColor = System.Drawing.Color.MintCream
        Me.PanRistora.Controls.Add(Me.Button29)
        Me.PanRistora.Controls.Add(Me.Button28)
        Me.PanRistora.Controls.Add(Me.Button27)
        Me.PanRistora.Location = New System.Drawing.Point(360, 554)
        Me.PanRistora.Name = "PanRistora"
        Me.PanRistora.Size = New System.Drawing.Size(74, 175)
        Me.PanRistora.TabIndex = 39
        '
        'Button29
        '
        Me.Button29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button29.Enabled = False
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.ImageIndex = 34
        Me.Button29.ImageList = Me.ImageList1
        Me.Button29.Location = New System.Drawing.Point(0, 114)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(74, 62)
        Me.Button29.TabIndex = 26
        Me.Button29.Text = "Porzione"
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button28.ImageIndex = 33
        Me.Button28.ImageList = Me.ImageList1
        Me.Button28.Location = New System.Drawing.Point(0, 58)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(74, 56)
        Me.Button28.TabIndex = 25
        Me.Button28.Text = "Formato"
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.ImageIndex = 31
        Me.Button27.ImageList = Me.ImageList1
        Me.Button27.Location = New System.Drawing.Point(0, 2)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(74, 58)
        Me.Button27.TabIndex = 24
        Me.Button27.Text = "Supplem."
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(-341, 558)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(359, 173)
        Me.ListBox1.TabIndex = 40
        Me.ListBox1.Visible = False
        '
        'PhotoListView1
        '
        Me.PhotoListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.PhotoListView1.AllowDrop = True
        Me.PhotoListView1.AllowDropDisabilita = False
        Me.PhotoListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PhotoListView1.BackColor = System.Drawing.Color.Ivory
        Me.PhotoListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.PhotoListView1.LabelEdit = True
        Me.PhotoListView1.Location = New System.Drawing.Point(3, 75)
        Me.PhotoListView1.ModificaItems = False
        Me.PhotoListView1.MultiSelect = False
        Me.PhotoListView1.Name = "PhotoListView1"
        Me.PhotoListView1.OwnerDraw = True
        Me.PhotoListView1.ShowGroups = False
        Me.PhotoListView1.Size = New System.Drawing.Size(624, 414)
        Me.PhotoListView1.TabIndex = 4
        Me.PhotoListView1.UseCompatibleStateImageBehavior = False
        '
        'FrmTouch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Teal
        Me.ClientSize = New System.Drawing.Size(1005, 730)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.PanelListV)
        Me.Controls.Add(Me.PanRistora)
        Me.Controls.Add(Me.PanelListini)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ButtonScontrino)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PanTast)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PhotoListView1)
        Me.Name = "FrmTouch"
        Me.ShowInTaskbar = False
        Me.Text = "FrmTouch"
        Me.PanTast.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.PanelListini.ResumeLayout(False)
        Me.MenuPhotoList.ResumeLayout(False)
        Me.PanelListV.ResumeLayout(False)
        Me.CMenuPrzLib.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.PanRistora.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
