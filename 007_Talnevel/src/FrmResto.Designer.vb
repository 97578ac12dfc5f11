<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResto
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmResto))
        Me.Pk05 = New System.Windows.Forms.PictureBox
        Me.Pk10 = New System.Windows.Forms.PictureBox
        Me.Pk20 = New System.Windows.Forms.PictureBox
        Me.Pk50 = New System.Windows.Forms.PictureBox
        Me.Pk100 = New System.Windows.Forms.PictureBox
        Me.Pk200 = New System.Windows.Forms.PictureBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.Pk05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pk10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pk20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pk50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pk100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pk200, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pk05
        '
        Me.Pk05.Image = CType(resources.GetObject("Pk05.Image"), System.Drawing.Image)
        Me.Pk05.Location = New System.Drawing.Point(12, 0)
        Me.Pk05.Name = "Pk05"
        Me.Pk05.Size = New System.Drawing.Size(254, 133)
        Me.Pk05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk05.TabIndex = 0
        Me.Pk05.TabStop = False
        '
        'Pk10
        '
        Me.Pk10.Image = CType(resources.GetObject("Pk10.Image"), System.Drawing.Image)
        Me.Pk10.Location = New System.Drawing.Point(12, 139)
        Me.Pk10.Name = "Pk10"
        Me.Pk10.Size = New System.Drawing.Size(254, 136)
        Me.Pk10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk10.TabIndex = 1
        Me.Pk10.TabStop = False
        '
        'Pk20
        '
        Me.Pk20.Image = CType(resources.GetObject("Pk20.Image"), System.Drawing.Image)
        Me.Pk20.Location = New System.Drawing.Point(12, 281)
        Me.Pk20.Name = "Pk20"
        Me.Pk20.Size = New System.Drawing.Size(254, 150)
        Me.Pk20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk20.TabIndex = 2
        Me.Pk20.TabStop = False
        '
        'Pk50
        '
        Me.Pk50.Image = CType(resources.GetObject("Pk50.Image"), System.Drawing.Image)
        Me.Pk50.Location = New System.Drawing.Point(284, 0)
        Me.Pk50.Name = "Pk50"
        Me.Pk50.Size = New System.Drawing.Size(254, 133)
        Me.Pk50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk50.TabIndex = 3
        Me.Pk50.TabStop = False
        '
        'Pk100
        '
        Me.Pk100.Image = CType(resources.GetObject("Pk100.Image"), System.Drawing.Image)
        Me.Pk100.Location = New System.Drawing.Point(284, 139)
        Me.Pk100.Name = "Pk100"
        Me.Pk100.Size = New System.Drawing.Size(254, 136)
        Me.Pk100.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk100.TabIndex = 4
        Me.Pk100.TabStop = False
        '
        'Pk200
        '
        Me.Pk200.Image = CType(resources.GetObject("Pk200.Image"), System.Drawing.Image)
        Me.Pk200.Location = New System.Drawing.Point(284, 281)
        Me.Pk200.Name = "Pk200"
        Me.Pk200.Size = New System.Drawing.Size(254, 150)
        Me.Pk200.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pk200.TabIndex = 5
        Me.Pk200.TabStop = False
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(116, 288)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(88, 60)
        Me.Button20.TabIndex = 30
        Me.Button20.Text = "ok"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(139, 197)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(66, 60)
        Me.Button12.TabIndex = 29
        Me.Button12.Text = "00"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(74, 197)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(66, 60)
        Me.Button11.TabIndex = 28
        Me.Button11.Text = "0"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(139, 138)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(66, 60)
        Me.Button9.TabIndex = 27
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(74, 138)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 60)
        Me.Button8.TabIndex = 26
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(9, 138)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(66, 60)
        Me.Button7.TabIndex = 25
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(139, 79)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(66, 60)
        Me.Button6.TabIndex = 24
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(74, 79)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 60)
        Me.Button5.TabIndex = 23
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(9, 79)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(66, 60)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(139, 20)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 60)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(74, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 60)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(9, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 60)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(6, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Altro Importo:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 258)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 27)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "0,00"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(9, 197)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(66, 60)
        Me.Button10.TabIndex = 33
        Me.Button10.Text = "C"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 437)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Visualizza Altri Importi"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button10)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Controls.Add(Me.Button11)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(544, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(217, 355)
        Me.Panel1.TabIndex = 35
        '
        'FrmResto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 456)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Pk200)
        Me.Controls.Add(Me.Pk100)
        Me.Controls.Add(Me.Pk50)
        Me.Controls.Add(Me.Pk20)
        Me.Controls.Add(Me.Pk10)
        Me.Controls.Add(Me.Pk05)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "FrmResto"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resto"
        Me.TopMost = True
        CType(Me.Pk05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pk10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pk20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pk50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pk100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pk200, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pk05 As System.Windows.Forms.PictureBox
    Friend WithEvents Pk10 As System.Windows.Forms.PictureBox
    Friend WithEvents Pk20 As System.Windows.Forms.PictureBox
    Friend WithEvents Pk50 As System.Windows.Forms.PictureBox
    Friend WithEvents Pk100 As System.Windows.Forms.PictureBox
    Friend WithEvents Pk200 As System.Windows.Forms.PictureBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
