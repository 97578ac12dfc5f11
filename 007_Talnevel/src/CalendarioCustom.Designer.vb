<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalendarioCustom
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'È possibile modificarla in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalendarioCustom))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lab06 = New GLabel()
        Me.Lab05 = New GLabel()
        Me.lab04 = New GLabel()
        Me.Lab03 = New GLabel()
        Me.Lab02 = New GLabel()
        Me.Lab01 = New GLabel()
        Me.Lab00 = New GLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.LightCyan
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28572!))
        Me.TableLayoutPanel2.Controls.Add(Me.Lab06, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lab05, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lab04, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lab03, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lab02, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lab01, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Lab00, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(1, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(687, 23)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'Lab06
        '
        Me.Lab06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab06.AutoSize = True
        Me.Lab06.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab06.ColorLeft = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.Lab06.ColorRight = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Lab06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab06.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Lab06.Location = New System.Drawing.Point(588, 3)
        Me.Lab06.Name = "Lab06"
        Me.Lab06.Size = New System.Drawing.Size(93, 17)
        Me.Lab06.TabIndex = 9
        Me.Lab06.Text = "Domenica"
        Me.Lab06.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lab05
        '
        Me.Lab05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab05.AutoSize = True
        Me.Lab05.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab05.ColorLeft = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.Lab05.ColorRight = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Lab05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab05.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Lab05.Location = New System.Drawing.Point(491, 3)
        Me.Lab05.Name = "Lab05"
        Me.Lab05.Size = New System.Drawing.Size(88, 17)
        Me.Lab05.TabIndex = 8
        Me.Lab05.Text = "Sabato"
        Me.Lab05.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab04
        '
        Me.lab04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab04.AutoSize = True
        Me.lab04.BackColor = System.Drawing.Color.DarkOrange
        Me.lab04.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab04.ColorLeft = System.Drawing.Color.LemonChiffon
        Me.lab04.ColorRight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.lab04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab04.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab04.Location = New System.Drawing.Point(394, 3)
        Me.lab04.Name = "lab04"
        Me.lab04.Size = New System.Drawing.Size(88, 17)
        Me.lab04.TabIndex = 7
        Me.lab04.Text = "Venerdì"
        Me.lab04.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lab03
        '
        Me.Lab03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab03.AutoSize = True
        Me.Lab03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab03.ColorLeft = System.Drawing.Color.LemonChiffon
        Me.Lab03.ColorRight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.Lab03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab03.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Lab03.Location = New System.Drawing.Point(297, 3)
        Me.Lab03.Name = "Lab03"
        Me.Lab03.Size = New System.Drawing.Size(88, 17)
        Me.Lab03.TabIndex = 6
        Me.Lab03.Text = "Giovedì"
        Me.Lab03.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lab02
        '
        Me.Lab02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab02.AutoSize = True
        Me.Lab02.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab02.ColorLeft = System.Drawing.Color.LemonChiffon
        Me.Lab02.ColorRight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.Lab02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab02.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Lab02.Location = New System.Drawing.Point(200, 3)
        Me.Lab02.Name = "Lab02"
        Me.Lab02.Size = New System.Drawing.Size(88, 17)
        Me.Lab02.TabIndex = 5
        Me.Lab02.Text = "Mercoledì"
        Me.Lab02.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lab01
        '
        Me.Lab01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab01.AutoSize = True
        Me.Lab01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab01.ColorLeft = System.Drawing.Color.LemonChiffon
        Me.Lab01.ColorRight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.Lab01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab01.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Lab01.Location = New System.Drawing.Point(103, 3)
        Me.Lab01.Name = "Lab01"
        Me.Lab01.Size = New System.Drawing.Size(88, 17)
        Me.Lab01.TabIndex = 4
        Me.Lab01.Text = "Martedì"
        Me.Lab01.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lab00
        '
        Me.Lab00.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lab00.AutoSize = True
        Me.Lab00.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lab00.ColorLeft = System.Drawing.Color.LemonChiffon
        Me.Lab00.ColorRight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.Lab00.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab00.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Lab00.Location = New System.Drawing.Point(6, 3)
        Me.Lab00.Name = "Lab00"
        Me.Lab00.Size = New System.Drawing.Size(88, 17)
        Me.Lab00.TabIndex = 3
        Me.Lab00.Text = "Lunedì"
        Me.Lab00.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "0685.ico")
        Me.ImageList1.Images.SetKeyName(1, "0621.ico")
        Me.ImageList1.Images.SetKeyName(2, "bell.ico")
        Me.ImageList1.Images.SetKeyName(3, "Bulb On.png")
        Me.ImageList1.Images.SetKeyName(4, "contract.ico")
        Me.ImageList1.Images.SetKeyName(5, "04352915a6dfd4.png")
        Me.ImageList1.Images.SetKeyName(6, "043529163db132.png")
        Me.ImageList1.Images.SetKeyName(7, "megaphone.ico")
        Me.ImageList1.Images.SetKeyName(8, "E-Mail.png")
        Me.ImageList1.Images.SetKeyName(9, "04352915ecc8ba.png")
        Me.ImageList1.Images.SetKeyName(10, "04352915dbaa02.png")
        Me.ImageList1.Images.SetKeyName(11, "calendar.ico")
        Me.ImageList1.Images.SetKeyName(12, "calendar_down.ico")
        Me.ImageList1.Images.SetKeyName(13, "calendar_preferences.ico")
        Me.ImageList1.Images.SetKeyName(14, "calendar_up.ico")
        '
        'CalendarioCustom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Name = "CalendarioCustom"
        Me.Size = New System.Drawing.Size(689, 494)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lab06 As GLabel
    Friend WithEvents Lab05 As GLabel
    Friend WithEvents lab04 As GLabel
    Friend WithEvents Lab03 As GLabel
    Friend WithEvents Lab02 As GLabel
    Friend WithEvents Lab01 As GLabel
    Friend WithEvents Lab00 As GLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
