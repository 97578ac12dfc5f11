<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSubtotale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSubtotale))
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ButtonScontrino = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.LabDescrizione = New System.Windows.Forms.Label
        Me.LabPrezzo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabTot = New System.Windows.Forms.Label
        Me.BU00 = New System.Windows.Forms.Button
        Me.BU_0 = New System.Windows.Forms.Button
        Me.BUCA = New System.Windows.Forms.Button
        Me.BU09 = New System.Windows.Forms.Button
        Me.BU08 = New System.Windows.Forms.Button
        Me.BU07 = New System.Windows.Forms.Button
        Me.BU06 = New System.Windows.Forms.Button
        Me.BU05 = New System.Windows.Forms.Button
        Me.BU04 = New System.Windows.Forms.Button
        Me.BU03 = New System.Windows.Forms.Button
        Me.BU02 = New System.Windows.Forms.Button
        Me.BU01 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.door
        Me.Button1.Location = New System.Drawing.Point(383, 370)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(149, 79)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Annulla"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.LemonChiffon
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Maroon
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 55
        Me.ListBox1.Location = New System.Drawing.Point(13, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(517, 334)
        Me.ListBox1.TabIndex = 1
        '
        'ButtonScontrino
        '
        Me.ButtonScontrino.Image = CType(resources.GetObject("ButtonScontrino.Image"), System.Drawing.Image)
        Me.ButtonScontrino.Location = New System.Drawing.Point(12, 359)
        Me.ButtonScontrino.Name = "ButtonScontrino"
        Me.ButtonScontrino.Size = New System.Drawing.Size(135, 79)
        Me.ButtonScontrino.TabIndex = 12
        Me.ButtonScontrino.Text = "Scontrino"
        Me.ButtonScontrino.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonScontrino.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Image = CType(resources.GetObject("Button31.Image"), System.Drawing.Image)
        Me.Button31.Location = New System.Drawing.Point(147, 359)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(89, 79)
        Me.Button31.TabIndex = 24
        Me.Button31.Text = "Conto"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(236, 359)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(111, 79)
        Me.Button35.TabIndex = 30
        Me.Button35.Text = "Fattura"
        Me.Button35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button35.UseVisualStyleBackColor = True
        '
        'LabDescrizione
        '
        Me.LabDescrizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabDescrizione.BackColor = System.Drawing.Color.Black
        Me.LabDescrizione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabDescrizione.ForeColor = System.Drawing.Color.Yellow
        Me.LabDescrizione.Location = New System.Drawing.Point(542, 107)
        Me.LabDescrizione.Name = "LabDescrizione"
        Me.LabDescrizione.Size = New System.Drawing.Size(243, 34)
        Me.LabDescrizione.TabIndex = 34
        '
        'LabPrezzo
        '
        Me.LabPrezzo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabPrezzo.BackColor = System.Drawing.Color.Black
        Me.LabPrezzo.Font = New System.Drawing.Font("Arial Black", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabPrezzo.ForeColor = System.Drawing.Color.Lime
        Me.LabPrezzo.Location = New System.Drawing.Point(533, 107)
        Me.LabPrezzo.Name = "LabPrezzo"
        Me.LabPrezzo.Size = New System.Drawing.Size(276, 103)
        Me.LabPrezzo.TabIndex = 33
        Me.LabPrezzo.Text = "0,00"
        Me.LabPrezzo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Lime
        Me.Label2.Location = New System.Drawing.Point(552, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "TOTALE"
        '
        'LabTot
        '
        Me.LabTot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabTot.BackColor = System.Drawing.Color.Black
        Me.LabTot.Font = New System.Drawing.Font("Arial Black", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTot.ForeColor = System.Drawing.Color.Lime
        Me.LabTot.Location = New System.Drawing.Point(533, 19)
        Me.LabTot.Name = "LabTot"
        Me.LabTot.Size = New System.Drawing.Size(276, 88)
        Me.LabTot.TabIndex = 31
        Me.LabTot.Text = "0,00"
        Me.LabTot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BU00
        '
        Me.BU00.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU00.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU00.Image = CType(resources.GetObject("BU00.Image"), System.Drawing.Image)
        Me.BU00.Location = New System.Drawing.Point(740, 390)
        Me.BU00.Name = "BU00"
        Me.BU00.Size = New System.Drawing.Size(66, 60)
        Me.BU00.TabIndex = 46
        Me.BU00.Text = "00"
        Me.BU00.UseVisualStyleBackColor = True
        '
        'BU_0
        '
        Me.BU_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU_0.Image = CType(resources.GetObject("BU_0.Image"), System.Drawing.Image)
        Me.BU_0.Location = New System.Drawing.Point(675, 390)
        Me.BU_0.Name = "BU_0"
        Me.BU_0.Size = New System.Drawing.Size(66, 60)
        Me.BU_0.TabIndex = 45
        Me.BU_0.Text = "0"
        Me.BU_0.UseVisualStyleBackColor = True
        '
        'BUCA
        '
        Me.BUCA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BUCA.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BUCA.Image = CType(resources.GetObject("BUCA.Image"), System.Drawing.Image)
        Me.BUCA.Location = New System.Drawing.Point(610, 390)
        Me.BUCA.Name = "BUCA"
        Me.BUCA.Size = New System.Drawing.Size(66, 60)
        Me.BUCA.TabIndex = 44
        Me.BUCA.Text = "C"
        Me.BUCA.UseVisualStyleBackColor = True
        '
        'BU09
        '
        Me.BU09.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU09.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU09.Image = CType(resources.GetObject("BU09.Image"), System.Drawing.Image)
        Me.BU09.Location = New System.Drawing.Point(740, 331)
        Me.BU09.Name = "BU09"
        Me.BU09.Size = New System.Drawing.Size(66, 60)
        Me.BU09.TabIndex = 43
        Me.BU09.Text = "9"
        Me.BU09.UseVisualStyleBackColor = True
        '
        'BU08
        '
        Me.BU08.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU08.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU08.Image = CType(resources.GetObject("BU08.Image"), System.Drawing.Image)
        Me.BU08.Location = New System.Drawing.Point(675, 331)
        Me.BU08.Name = "BU08"
        Me.BU08.Size = New System.Drawing.Size(66, 60)
        Me.BU08.TabIndex = 42
        Me.BU08.Text = "8"
        Me.BU08.UseVisualStyleBackColor = True
        '
        'BU07
        '
        Me.BU07.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU07.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU07.Image = CType(resources.GetObject("BU07.Image"), System.Drawing.Image)
        Me.BU07.Location = New System.Drawing.Point(610, 331)
        Me.BU07.Name = "BU07"
        Me.BU07.Size = New System.Drawing.Size(66, 60)
        Me.BU07.TabIndex = 41
        Me.BU07.Text = "7"
        Me.BU07.UseVisualStyleBackColor = True
        '
        'BU06
        '
        Me.BU06.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU06.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU06.Image = CType(resources.GetObject("BU06.Image"), System.Drawing.Image)
        Me.BU06.Location = New System.Drawing.Point(740, 272)
        Me.BU06.Name = "BU06"
        Me.BU06.Size = New System.Drawing.Size(66, 60)
        Me.BU06.TabIndex = 40
        Me.BU06.Text = "6"
        Me.BU06.UseVisualStyleBackColor = True
        '
        'BU05
        '
        Me.BU05.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU05.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU05.Image = CType(resources.GetObject("BU05.Image"), System.Drawing.Image)
        Me.BU05.Location = New System.Drawing.Point(675, 272)
        Me.BU05.Name = "BU05"
        Me.BU05.Size = New System.Drawing.Size(66, 60)
        Me.BU05.TabIndex = 39
        Me.BU05.Text = "5"
        Me.BU05.UseVisualStyleBackColor = True
        '
        'BU04
        '
        Me.BU04.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU04.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU04.Image = CType(resources.GetObject("BU04.Image"), System.Drawing.Image)
        Me.BU04.Location = New System.Drawing.Point(610, 272)
        Me.BU04.Name = "BU04"
        Me.BU04.Size = New System.Drawing.Size(66, 60)
        Me.BU04.TabIndex = 38
        Me.BU04.Text = "4"
        Me.BU04.UseVisualStyleBackColor = True
        '
        'BU03
        '
        Me.BU03.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU03.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU03.Image = CType(resources.GetObject("BU03.Image"), System.Drawing.Image)
        Me.BU03.Location = New System.Drawing.Point(740, 213)
        Me.BU03.Name = "BU03"
        Me.BU03.Size = New System.Drawing.Size(66, 60)
        Me.BU03.TabIndex = 37
        Me.BU03.Text = "3"
        Me.BU03.UseVisualStyleBackColor = True
        '
        'BU02
        '
        Me.BU02.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU02.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU02.Image = CType(resources.GetObject("BU02.Image"), System.Drawing.Image)
        Me.BU02.Location = New System.Drawing.Point(675, 213)
        Me.BU02.Name = "BU02"
        Me.BU02.Size = New System.Drawing.Size(66, 60)
        Me.BU02.TabIndex = 36
        Me.BU02.Text = "2"
        Me.BU02.UseVisualStyleBackColor = True
        '
        'BU01
        '
        Me.BU01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BU01.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BU01.Image = CType(resources.GetObject("BU01.Image"), System.Drawing.Image)
        Me.BU01.Location = New System.Drawing.Point(610, 213)
        Me.BU01.Name = "BU01"
        Me.BU01.Size = New System.Drawing.Size(66, 60)
        Me.BU01.TabIndex = 35
        Me.BU01.Text = "1"
        Me.BU01.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Location = New System.Drawing.Point(538, 213)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(72, 236)
        Me.Button14.TabIndex = 47
        Me.Button14.Text = "Parziale"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 453)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 176)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gestione Crediti Clienti: "
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(631, 39)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(141, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Visualizza Crediti "
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Seleziona / Inserisci Cliente:"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 51)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(514, 39)
        Me.ComboBox1.TabIndex = 0
        '
        'FrmSubtotale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.BU00)
        Me.Controls.Add(Me.BU_0)
        Me.Controls.Add(Me.BUCA)
        Me.Controls.Add(Me.BU09)
        Me.Controls.Add(Me.BU08)
        Me.Controls.Add(Me.BU07)
        Me.Controls.Add(Me.BU06)
        Me.Controls.Add(Me.BU05)
        Me.Controls.Add(Me.BU04)
        Me.Controls.Add(Me.BU03)
        Me.Controls.Add(Me.BU02)
        Me.Controls.Add(Me.BU01)
        Me.Controls.Add(Me.LabDescrizione)
        Me.Controls.Add(Me.LabPrezzo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabTot)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.ButtonScontrino)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "FrmSubtotale"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SubTotale Pagamenti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ButtonScontrino As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents LabDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabPrezzo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabTot As System.Windows.Forms.Label
    Friend WithEvents BU00 As System.Windows.Forms.Button
    Friend WithEvents BU_0 As System.Windows.Forms.Button
    Friend WithEvents BUCA As System.Windows.Forms.Button
    Friend WithEvents BU09 As System.Windows.Forms.Button
    Friend WithEvents BU08 As System.Windows.Forms.Button
    Friend WithEvents BU07 As System.Windows.Forms.Button
    Friend WithEvents BU06 As System.Windows.Forms.Button
    Friend WithEvents BU05 As System.Windows.Forms.Button
    Friend WithEvents BU04 As System.Windows.Forms.Button
    Friend WithEvents BU03 As System.Windows.Forms.Button
    Friend WithEvents BU02 As System.Windows.Forms.Button
    Friend WithEvents BU01 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
