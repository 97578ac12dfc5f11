<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlDay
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlDay))
        Me.CustomPanel2 = New Talnevel.CustomPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CtrlSingleDay1 = New Talnevel.CtrlSingleDay
        Me.CustomPanel1 = New Talnevel.CustomPanel
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.CustomPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CustomPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CustomPanel2
        '
        Me.CustomPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomPanel2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CustomPanel2.BackColor2 = System.Drawing.Color.LightYellow
        Me.CustomPanel2.BorderColor = System.Drawing.Color.Orange
        Me.CustomPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel2.BorderWidth = 3
        Me.CustomPanel2.Controls.Add(Me.Label13)
        Me.CustomPanel2.Controls.Add(Me.PictureBox1)
        Me.CustomPanel2.Controls.Add(Me.ComboBox6)
        Me.CustomPanel2.Controls.Add(Me.Label1)
        Me.CustomPanel2.Controls.Add(Me.TextBox2)
        Me.CustomPanel2.Controls.Add(Me.TextBox1)
        Me.CustomPanel2.Controls.Add(Me.CtrlSingleDay1)
        Me.CustomPanel2.Curvature = 20
        Me.CustomPanel2.GradientMode = Talnevel.LinearGradientMode2.ForwardDiagonal
        Me.CustomPanel2.Location = New System.Drawing.Point(552, 206)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(221, 335)
        Me.CustomPanel2.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(68, 177)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Avviso:"
        Me.Label13.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(34, 183)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 29)
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"0", "5 minuti", "15 minuti", "30 minuti", "1 ora ", "2 ore", "1 giorno", "2 giorni", "1 settimana"})
        Me.ComboBox6.Location = New System.Drawing.Point(68, 191)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox6.TabIndex = 25
        Me.ComboBox6.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(78, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Intestazione:"
        Me.Label1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(34, 148)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(155, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.Text = "Memo"
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(34, 121)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(155, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "Appunti"
        Me.TextBox1.Visible = False
        '
        'CtrlSingleDay1
        '
        Me.CtrlSingleDay1.AutoSize = True
        Me.CtrlSingleDay1.BackColor = System.Drawing.Color.Transparent
        Me.CtrlSingleDay1.ColorBorder = System.Drawing.Color.Orange
        Me.CtrlSingleDay1.ColorLeft = System.Drawing.Color.PaleGoldenrod
        Me.CtrlSingleDay1.ColorRight = System.Drawing.Color.LightYellow
        Me.CtrlSingleDay1.Count = 0
        Me.CtrlSingleDay1.Data = New Date(CType(0, Long))
        Me.CtrlSingleDay1.Icona = Talnevel.CtrlSingleDay.EnuIcona.Note
        Me.CtrlSingleDay1.Location = New System.Drawing.Point(61, 10)
        Me.CtrlSingleDay1.Name = "CtrlSingleDay1"
        Me.CtrlSingleDay1.Oggetti = Nothing
        Me.CtrlSingleDay1.Size = New System.Drawing.Size(105, 92)
        Me.CtrlSingleDay1.TabIndex = 0
        Me.CtrlSingleDay1.TestataVisibile = True
        Me.CtrlSingleDay1.TextGrassetto = ""
        Me.CtrlSingleDay1.TextNormale = ""
        Me.CtrlSingleDay1.TextTestata = "28 febbraio"
        '
        'CustomPanel1
        '
        Me.CustomPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomPanel1.BackColor = System.Drawing.Color.Khaki
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.LightYellow
        Me.CustomPanel1.BorderColor = System.Drawing.Color.Orange
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.BorderWidth = 4
        Me.CustomPanel1.Controls.Add(Me.MonthCalendar1)
        Me.CustomPanel1.GradientMode = Talnevel.LinearGradientMode2.ForwardDiagonal
        Me.CustomPanel1.Location = New System.Drawing.Point(535, 19)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(242, 181)
        Me.CustomPanel1.TabIndex = 1
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MonthCalendar1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.MonthCalendar1.Location = New System.Drawing.Point(9, 9)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 0
        '
        'CtrlDay
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CustomPanel2)
        Me.Controls.Add(Me.CustomPanel1)
        Me.ForeColor = System.Drawing.Color.Maroon
        Me.Name = "CtrlDay"
        Me.Size = New System.Drawing.Size(780, 554)
        Me.CustomPanel2.ResumeLayout(False)
        Me.CustomPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CustomPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents CustomPanel1 As Talnevel.CustomPanel
    Friend WithEvents CustomPanel2 As Talnevel.CustomPanel
    Friend WithEvents CtrlSingleDay1 As Talnevel.CtrlSingleDay
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox

End Class
