<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMagazzino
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ListView1Col0 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col1 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col2 = New System.Windows.Forms.ColumnHeader
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.LabTotale = New System.Windows.Forms.Label
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.ButtonNuovo = New System.Windows.Forms.Button
        Me.ButtonScheda = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Magazzino"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(86, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'ListView1Col0
        '
        Me.ListView1Col0.Text = "Articolo"
        Me.ListView1Col0.Width = 380
        '
        'ListView1Col1
        '
        Me.ListView1Col1.Text = "Quantità"
        Me.ListView1Col1.Width = 90
        '
        'ListView1Col2
        '
        Me.ListView1Col2.Text = "Predefinito"
        Me.ListView1Col2.Width = 70
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListView1Col0, Me.ListView1Col1, Me.ListView1Col2})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(560, 390)
        Me.ListView1.TabIndex = 5
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'LabTotale
        '
        Me.LabTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabTotale.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabTotale.Location = New System.Drawing.Point(12, 446)
        Me.LabTotale.Name = "LabTotale"
        Me.LabTotale.Size = New System.Drawing.Size(300, 22)
        Me.LabTotale.TabIndex = 6
        Me.LabTotale.Text = ""
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChiudi.Location = New System.Drawing.Point(497, 442)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(75, 29)
        Me.ButtonChiudi.TabIndex = 7
        Me.ButtonChiudi.Text = "Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'ButtonNuovo
        '
        Me.ButtonNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuovo.Location = New System.Drawing.Point(281, 442)
        Me.ButtonNuovo.Name = "ButtonNuovo"
        Me.ButtonNuovo.Size = New System.Drawing.Size(100, 29)
        Me.ButtonNuovo.Text = "Nuovo articolo"
        '
        'ButtonScheda
        '
        Me.ButtonScheda.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonScheda.Location = New System.Drawing.Point(387, 442)
        Me.ButtonScheda.Name = "ButtonScheda"
        Me.ButtonScheda.Size = New System.Drawing.Size(104, 29)
        Me.ButtonScheda.Text = "Scheda articolo"
        '
        'FrmMagazzino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(584, 481)
        Me.Text = "Gestione Magazzino"
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.ButtonNuovo)
        Me.Controls.Add(Me.ButtonScheda)
        Me.Controls.Add(Me.LabTotale)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmMagazzino"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView1Col0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LabTotale As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
    Friend WithEvents ButtonNuovo As System.Windows.Forms.Button
    Friend WithEvents ButtonScheda As System.Windows.Forms.Button
End Class
