<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImpostaDisplay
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabAnteprima = New System.Windows.Forms.Label
        Me.LabDescAnteprima = New System.Windows.Forms.Label
        Me.ButtonSfondo = New System.Windows.Forms.Button
        Me.ButtonTesto = New System.Windows.Forms.Button
        Me.ButtonDescrizione = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonAnnulla = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonTesto)
        Me.GroupBox1.Controls.Add(Me.LabDescAnteprima)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.ButtonSfondo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabAnteprima)
        Me.GroupBox1.Controls.Add(Me.ButtonDescrizione)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 150)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Display"
        '
        'LabAnteprima
        '
        Me.LabAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabAnteprima.Font = New System.Drawing.Font("Arial Black", 15.75!)
        Me.LabAnteprima.Location = New System.Drawing.Point(200, 22)
        Me.LabAnteprima.Name = "LabAnteprima"
        Me.LabAnteprima.Size = New System.Drawing.Size(170, 50)
        Me.LabAnteprima.TabIndex = 1
        Me.LabAnteprima.Text = "12,50"
        Me.LabAnteprima.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabDescAnteprima
        '
        Me.LabDescAnteprima.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabDescAnteprima.Location = New System.Drawing.Point(200, 74)
        Me.LabDescAnteprima.Name = "LabDescAnteprima"
        Me.LabDescAnteprima.Size = New System.Drawing.Size(170, 20)
        Me.LabDescAnteprima.TabIndex = 2
        Me.LabDescAnteprima.Text = "Descrizione articolo"
        '
        'ButtonSfondo
        '
        Me.ButtonSfondo.Location = New System.Drawing.Point(10, 22)
        Me.ButtonSfondo.Name = "ButtonSfondo"
        Me.ButtonSfondo.Size = New System.Drawing.Size(180, 24)
        Me.ButtonSfondo.TabIndex = 3
        Me.ButtonSfondo.Text = "Colore sfondo"
        Me.ButtonSfondo.UseVisualStyleBackColor = True
        '
        'ButtonTesto
        '
        Me.ButtonTesto.Location = New System.Drawing.Point(10, 50)
        Me.ButtonTesto.Name = "ButtonTesto"
        Me.ButtonTesto.Size = New System.Drawing.Size(180, 24)
        Me.ButtonTesto.TabIndex = 4
        Me.ButtonTesto.Text = "Colore prezzi"
        Me.ButtonTesto.UseVisualStyleBackColor = True
        '
        'ButtonDescrizione
        '
        Me.ButtonDescrizione.Location = New System.Drawing.Point(10, 78)
        Me.ButtonDescrizione.Name = "ButtonDescrizione"
        Me.ButtonDescrizione.Size = New System.Drawing.Size(180, 24)
        Me.ButtonDescrizione.TabIndex = 5
        Me.ButtonDescrizione.Text = "Colore descrizioni"
        Me.ButtonDescrizione.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Grandezza del totale"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(140, 113)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown1.TabIndex = 7
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Magazzino di vendita"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(140, 172)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(252, 21)
        Me.ComboBox1.TabIndex = 9
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(12, 202)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(380, 18)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Abilita la gestione dei crediti"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(12, 226)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(380, 18)
        Me.CheckBox2.TabIndex = 11
        Me.CheckBox2.Text = "Pulsante per ridurre a icona il programma"
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(236, 262)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 29)
        Me.ButtonOK.TabIndex = 13
        Me.ButtonOK.Text = "Salva"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonAnnulla
        '
        Me.ButtonAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnulla.Location = New System.Drawing.Point(317, 262)
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.Size = New System.Drawing.Size(75, 29)
        Me.ButtonAnnulla.TabIndex = 14
        Me.ButtonAnnulla.Text = "Annulla"
        Me.ButtonAnnulla.UseVisualStyleBackColor = True
        '
        'FrmImpostaDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(404, 301)
        Me.CancelButton = Me.ButtonAnnulla
        Me.Text = "Impostazioni Pulsantiera"
        Me.Controls.Add(Me.ButtonAnnulla)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "FrmImpostaDisplay"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabAnteprima As System.Windows.Forms.Label
    Friend WithEvents LabDescAnteprima As System.Windows.Forms.Label
    Friend WithEvents ButtonSfondo As System.Windows.Forms.Button
    Friend WithEvents ButtonTesto As System.Windows.Forms.Button
    Friend WithEvents ButtonDescrizione As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
