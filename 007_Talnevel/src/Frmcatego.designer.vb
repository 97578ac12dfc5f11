<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatego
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatego))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar3 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton21 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton22 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboTipologia = New System.Windows.Forms.ComboBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.ImgCatego = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.TxtAggio = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListRepart = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.OpenImg = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.LabPos = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.ImageList1.Images.SetKeyName(36, "Shell32 110.ico")
        Me.ImageList1.Images.SetKeyName(37, "Shell32 128.ico")
        Me.ImageList1.Images.SetKeyName(38, "Shell32 132.ico")
        '
        'ToolBar3
        '
        Me.ToolBar3.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar3.AutoSize = False
        Me.ToolBar3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar3.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton21, Me.ToolBarButton22, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.ToolBar3.ButtonSize = New System.Drawing.Size(76, 55)
        Me.ToolBar3.DropDownArrows = True
        Me.ToolBar3.ImageList = Me.ImageList1
        Me.ToolBar3.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar3.Name = "ToolBar3"
        Me.ToolBar3.ShowToolTips = True
        Me.ToolBar3.Size = New System.Drawing.Size(640, 55)
        Me.ToolBar3.TabIndex = 21
        '
        'ToolBarButton21
        '
        Me.ToolBarButton21.ImageIndex = 24
        Me.ToolBarButton21.Name = "ToolBarButton21"
        Me.ToolBarButton21.Text = "&Esci"
        '
        'ToolBarButton22
        '
        Me.ToolBarButton22.Name = "ToolBarButton22"
        Me.ToolBarButton22.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 32
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Reparti"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 34
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Text = "Sposta Art.li"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 35
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Text = "Ordina Sottoc."
        Me.ToolBarButton4.ToolTipText = "Stabilisce l'ordine di visualizzazione delle sottocategorie "
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 33
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Text = "Aggrega"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 15
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Text = "Cat.Sistema"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 16
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboTipologia)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.TxtAggio)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ListRepart)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ListView2)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 237)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Categorie: "
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(469, 65)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(140, 24)
        Me.Button9.TabIndex = 45
        Me.Button9.Text = "Nuova Categoria"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(316, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Tipologia"
        '
        'ComboTipologia
        '
        Me.ComboTipologia.FormattingEnabled = True
        Me.ComboTipologia.Location = New System.Drawing.Point(316, 53)
        Me.ComboTipologia.Name = "ComboTipologia"
        Me.ComboTipologia.Size = New System.Drawing.Size(145, 21)
        Me.ComboTipologia.TabIndex = 43
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Location = New System.Drawing.Point(547, 213)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox3.TabIndex = 42
        Me.CheckBox3.Text = "Abilitata"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'Button5
        '
        Me.Button5.ImageIndex = 23
        Me.Button5.ImageList = Me.ImgCatego
        Me.Button5.Location = New System.Drawing.Point(469, 160)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(76, 71)
        Me.Button5.TabIndex = 41
        Me.Button5.Text = "Immagine "
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(544, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Aggio:"
        Me.Label3.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(469, 137)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox2.TabIndex = 24
        Me.CheckBox2.Text = "Invisibile in Vendita"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'TxtAggio
        '
        Me.TxtAggio.Location = New System.Drawing.Point(581, 108)
        Me.TxtAggio.Name = "TxtAggio"
        Me.TxtAggio.Size = New System.Drawing.Size(34, 20)
        Me.TxtAggio.TabIndex = 23
        Me.TxtAggio.Text = "0"
        Me.TxtAggio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAggio.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(469, 114)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.Text = "No Fiscale"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(539, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 46)
        Me.Button1.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.Button1, "Rimuovi Categoria Selezionata")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(467, 13)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(71, 46)
        Me.Button4.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button4, "Aggiungi Categoria")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(313, 77)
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
        Me.ListRepart.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListRepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListRepart.FullRowSelect = True
        Me.ListRepart.GridLines = True
        Me.ListRepart.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListRepart.HideSelection = False
        Me.ListRepart.Location = New System.Drawing.Point(313, 93)
        Me.ListRepart.MultiSelect = False
        Me.ListRepart.Name = "ListRepart"
        Me.ListRepart.Size = New System.Drawing.Size(148, 141)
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
        Me.ColumnHeader4.Text = "Reparto"
        Me.ColumnHeader4.Width = 76
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "IVA"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 43
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(316, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(145, 20)
        Me.TextBox1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(313, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Nuova Categoria:"
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView2.BackColor = System.Drawing.Color.Ivory
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.ListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(7, 25)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(300, 212)
        Me.ListView2.TabIndex = 12
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrizione"
        Me.ColumnHeader8.Width = 187
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Reparto"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader1.Width = 54
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IVA"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 37
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Aggio"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fiscale"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Visibile"
        Me.ColumnHeader10.Width = 0
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ImgIndex"
        Me.ColumnHeader13.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Posizione"
        Me.ColumnHeader14.Width = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Guida Rapida"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(453, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 46)
        Me.Button2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.Button2, "Rimuovi SottoCategoria Selezionata")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(376, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(71, 46)
        Me.Button3.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button3, "Aggiungi SottoCategoria")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(531, 323)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(71, 46)
        Me.Button6.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.Button6, "Aggiungi Categoria")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(225, 84)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(119, 17)
        Me.CheckBox5.TabIndex = 26
        Me.CheckBox5.Text = "Associa un Reparto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ToolTip1.SetToolTip(Me.CheckBox5, "Associa un reparto alla Sottocategoria solo se vuoi che abbia un Reparto diverso " & _
        "dalla Categoria")
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ListView3)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 308)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(533, 139)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sottocategorie: "
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(225, 108)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(166, 21)
        Me.ComboBox1.TabIndex = 27
        Me.ComboBox1.Text = "Reparto uguale a Categoria"
        Me.ComboBox1.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(225, 61)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox4.TabIndex = 25
        Me.CheckBox4.Text = "Invisibile in Vendita"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(225, 35)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(145, 20)
        Me.TextBox2.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(222, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Nome Sottocategoria:"
        '
        'ListView3
        '
        Me.ListView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView3.BackColor = System.Drawing.Color.Ivory
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(6, 19)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(213, 114)
        Me.ListView3.TabIndex = 12
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID"
        Me.ColumnHeader11.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Descrizione"
        Me.ColumnHeader12.Width = 187
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Visibile"
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "IDReparto"
        Me.ColumnHeader16.Width = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Info
        Me.Label18.Location = New System.Drawing.Point(613, 428)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "0"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(548, 428)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "ID Catego"
        '
        'OpenImg
        '
        Me.OpenImg.FileName = "ciao"
        Me.OpenImg.Filter = "File di immagini|*.bmp; *.jpg; *.gif;*.ico"
        Me.OpenImg.Title = "Seleziona Immagine:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Location = New System.Drawing.Point(632, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(616, 384)
        Me.Panel1.TabIndex = 39
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.Ivory
        Me.ListView1.LargeImageList = Me.ImgCatego
        Me.ListView1.Location = New System.Drawing.Point(11, 11)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(591, 306)
        Me.ListView1.SmallImageList = Me.ImgCatego
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ListView4)
        Me.Panel2.Location = New System.Drawing.Point(637, 61)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(628, 387)
        Me.Panel2.TabIndex = 41
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(345, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(122, 23)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "Annulla"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(344, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(123, 23)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Salva"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Spuntare le Categorie di sistema che si intendono abilitare:"
        '
        'ListView4
        '
        Me.ListView4.CheckBoxes = True
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18})
        Me.ListView4.GridLines = True
        Me.ListView4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView4.Location = New System.Drawing.Point(12, 30)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(326, 347)
        Me.ListView4.TabIndex = 0
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Categoria"
        Me.ColumnHeader17.Width = 180
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 0
        '
        'LabPos
        '
        Me.LabPos.AutoSize = True
        Me.LabPos.Location = New System.Drawing.Point(610, 401)
        Me.LabPos.Name = "LabPos"
        Me.LabPos.Size = New System.Drawing.Size(13, 13)
        Me.LabPos.TabIndex = 40
        Me.LabPos.Text = "0"
        Me.LabPos.Visible = False
        '
        'FrmCatego
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 457)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.LabPos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "FrmCatego"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmCatego"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar3 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListRepart As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtAggio As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenImg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ImgCatego As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LabPos As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTipologia As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
End Class
