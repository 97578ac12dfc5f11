<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImpoPrzLib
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImpoPrzLib))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImgCatego = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EliminaVoceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(309, 395)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(12, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(204, 337)
        Me.Panel1.TabIndex = 1
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(7, 31)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(190, 294)
        Me.ListView1.SmallImageList = Me.ImgCatego
        Me.ListView1.StateImageList = Me.ImgCatego
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Categorie Programma"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ListView2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(255, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 337)
        Me.Panel2.TabIndex = 2
        '
        'ListView2
        '
        Me.ListView2.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView2.AllowDrop = True
        Me.ListView2.FullRowSelect = True
        Me.ListView2.Location = New System.Drawing.Point(7, 31)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(190, 294)
        Me.ListView2.SmallImageList = Me.ImgCatego
        Me.ListView2.StateImageList = Me.ImgCatego
        Me.ListView2.TabIndex = 2
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.SmallIcon
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Menu Prezzo Libero:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(142, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(221, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Trascina le Categorie nel Menu Prezzo Libero"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EliminaVoceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(144, 26)
        '
        'EliminaVoceToolStripMenuItem
        '
        Me.EliminaVoceToolStripMenuItem.Name = "EliminaVoceToolStripMenuItem"
        Me.EliminaVoceToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.EliminaVoceToolStripMenuItem.Text = "Elimina Voce"
        '
        'FrmImpoPrzLib
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(467, 436)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmImpoPrzLib"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambia Categorie Prezzo Libero"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImgCatego As System.Windows.Forms.ImageList
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EliminaVoceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
