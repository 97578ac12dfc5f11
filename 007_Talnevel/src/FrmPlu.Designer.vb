<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlu))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabTot = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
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
        Me.LabIDCatego = New System.Windows.Forms.Label
        Me.ButAnnull = New System.Windows.Forms.Button
        Me.Rep6 = New System.Windows.Forms.Button
        Me.Rep5 = New System.Windows.Forms.Button
        Me.Rep4 = New System.Windows.Forms.Button
        Me.Rep3 = New System.Windows.Forms.Button
        Me.Rep2 = New System.Windows.Forms.Button
        Me.Rep1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.LabIDCatego)
        Me.Panel1.Controls.Add(Me.ButAnnull)
        Me.Panel1.Controls.Add(Me.Rep6)
        Me.Panel1.Controls.Add(Me.Rep5)
        Me.Panel1.Controls.Add(Me.Rep4)
        Me.Panel1.Controls.Add(Me.Rep3)
        Me.Panel1.Controls.Add(Me.Rep2)
        Me.Panel1.Controls.Add(Me.Rep1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(583, 585)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LabTot)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(269, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(307, 487)
        Me.Panel2.TabIndex = 9
        '
        'LabTot
        '
        Me.LabTot.BackColor = System.Drawing.Color.Black
        Me.LabTot.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTot.ForeColor = System.Drawing.Color.Lime
        Me.LabTot.Location = New System.Drawing.Point(3, 409)
        Me.LabTot.Name = "LabTot"
        Me.LabTot.Size = New System.Drawing.Size(295, 65)
        Me.LabTot.TabIndex = 24
        Me.LabTot.Text = "0,00"
        Me.LabTot.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(3, 304)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(98, 100)
        Me.Button10.TabIndex = 23
        Me.Button10.Text = "C"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(201, 304)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(98, 100)
        Me.Button12.TabIndex = 22
        Me.Button12.Text = "00"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(103, 304)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(98, 100)
        Me.Button11.TabIndex = 21
        Me.Button11.Text = "0"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(201, 204)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(98, 100)
        Me.Button9.TabIndex = 20
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(103, 204)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(98, 100)
        Me.Button8.TabIndex = 19
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(3, 204)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(98, 100)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(200, 104)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 100)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(102, 104)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(98, 100)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(3, 104)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 100)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(200, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 100)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(102, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 100)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 100)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabIDCatego
        '
        Me.LabIDCatego.AutoSize = True
        Me.LabIDCatego.Location = New System.Drawing.Point(210, 521)
        Me.LabIDCatego.Name = "LabIDCatego"
        Me.LabIDCatego.Size = New System.Drawing.Size(13, 13)
        Me.LabIDCatego.TabIndex = 8
        Me.LabIDCatego.Text = "0"
        Me.LabIDCatego.Visible = False
        '
        'ButAnnull
        '
        Me.ButAnnull.BackgroundImage = My.Resources.Resources.spazio03
        Me.ButAnnull.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButAnnull.Location = New System.Drawing.Point(86, 507)
        Me.ButAnnull.Name = "ButAnnull"
        Me.ButAnnull.Size = New System.Drawing.Size(80, 65)
        Me.ButAnnull.TabIndex = 7
        Me.ButAnnull.Text = "Annulla"
        Me.ButAnnull.UseVisualStyleBackColor = True
        '
        'Rep6
        '
        Me.Rep6.BackgroundImage = CType(resources.GetObject("Rep6.BackgroundImage"), System.Drawing.Image)
        Me.Rep6.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep6.FlatAppearance.BorderSize = 2
        Me.Rep6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep6.Location = New System.Drawing.Point(9, 417)
        Me.Rep6.Name = "Rep6"
        Me.Rep6.Size = New System.Drawing.Size(246, 83)
        Me.Rep6.TabIndex = 6
        Me.Rep6.Text = "Reparto 6"
        Me.Rep6.UseVisualStyleBackColor = False
        '
        'Rep5
        '
        Me.Rep5.BackgroundImage = CType(resources.GetObject("Rep5.BackgroundImage"), System.Drawing.Image)
        Me.Rep5.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep5.FlatAppearance.BorderSize = 2
        Me.Rep5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep5.Location = New System.Drawing.Point(9, 336)
        Me.Rep5.Name = "Rep5"
        Me.Rep5.Size = New System.Drawing.Size(246, 83)
        Me.Rep5.TabIndex = 5
        Me.Rep5.Text = "Reparto 5"
        Me.Rep5.UseVisualStyleBackColor = False
        '
        'Rep4
        '
        Me.Rep4.BackgroundImage = CType(resources.GetObject("Rep4.BackgroundImage"), System.Drawing.Image)
        Me.Rep4.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep4.FlatAppearance.BorderSize = 2
        Me.Rep4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep4.Location = New System.Drawing.Point(9, 255)
        Me.Rep4.Name = "Rep4"
        Me.Rep4.Size = New System.Drawing.Size(246, 83)
        Me.Rep4.TabIndex = 4
        Me.Rep4.Text = "Reparto 4"
        Me.Rep4.UseVisualStyleBackColor = False
        '
        'Rep3
        '
        Me.Rep3.BackgroundImage = CType(resources.GetObject("Rep3.BackgroundImage"), System.Drawing.Image)
        Me.Rep3.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep3.FlatAppearance.BorderSize = 2
        Me.Rep3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep3.Location = New System.Drawing.Point(9, 174)
        Me.Rep3.Name = "Rep3"
        Me.Rep3.Size = New System.Drawing.Size(246, 83)
        Me.Rep3.TabIndex = 3
        Me.Rep3.Text = "Reparto 3"
        Me.Rep3.UseVisualStyleBackColor = False
        '
        'Rep2
        '
        Me.Rep2.BackgroundImage = CType(resources.GetObject("Rep2.BackgroundImage"), System.Drawing.Image)
        Me.Rep2.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep2.FlatAppearance.BorderSize = 2
        Me.Rep2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep2.Location = New System.Drawing.Point(9, 93)
        Me.Rep2.Name = "Rep2"
        Me.Rep2.Size = New System.Drawing.Size(246, 83)
        Me.Rep2.TabIndex = 2
        Me.Rep2.Text = "Reparto 2"
        Me.Rep2.UseVisualStyleBackColor = False
        '
        'Rep1
        '
        Me.Rep1.BackgroundImage = CType(resources.GetObject("Rep1.BackgroundImage"), System.Drawing.Image)
        Me.Rep1.FlatAppearance.BorderColor = System.Drawing.Color.SandyBrown
        Me.Rep1.FlatAppearance.BorderSize = 2
        Me.Rep1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MintCream
        Me.Rep1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.BlanchedAlmond
        Me.Rep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rep1.Location = New System.Drawing.Point(9, 11)
        Me.Rep1.Name = "Rep1"
        Me.Rep1.Size = New System.Drawing.Size(246, 83)
        Me.Rep1.TabIndex = 1
        Me.Rep1.Text = "Reparto 1"
        Me.Rep1.UseVisualStyleBackColor = False
        '
        'FrmPlu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(583, 585)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmPlu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seleziona Plu"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Rep1 As System.Windows.Forms.Button
    Friend WithEvents Rep6 As System.Windows.Forms.Button
    Friend WithEvents Rep5 As System.Windows.Forms.Button
    Friend WithEvents Rep4 As System.Windows.Forms.Button
    Friend WithEvents Rep3 As System.Windows.Forms.Button
    Friend WithEvents Rep2 As System.Windows.Forms.Button
    Friend WithEvents ButAnnull As System.Windows.Forms.Button
    Friend WithEvents LabIDCatego As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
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
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents LabTot As System.Windows.Forms.Label
End Class
