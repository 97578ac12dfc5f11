<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCorrispettivi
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
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.ButtonCerca = New System.Windows.Forms.Button
        Me.ListView1Col0 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col1 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col2 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col3 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col4 = New System.Windows.Forms.ColumnHeader
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ListView2Col0 = New System.Windows.Forms.ColumnHeader
        Me.ListView2Col1 = New System.Windows.Forms.ColumnHeader
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.LabTotale = New System.Windows.Forms.Label
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dal"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(44, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(164, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "al"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(196, 12)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker2.TabIndex = 3
        '
        'ButtonCerca
        '
        Me.ButtonCerca.Location = New System.Drawing.Point(316, 10)
        Me.ButtonCerca.Name = "ButtonCerca"
        Me.ButtonCerca.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCerca.TabIndex = 4
        Me.ButtonCerca.Text = "Mostra"
        Me.ButtonCerca.UseVisualStyleBackColor = True
        '
        'ListView1Col0
        '
        Me.ListView1Col0.Text = "Giorno"
        Me.ListView1Col0.Width = 90
        '
        'ListView1Col1
        '
        Me.ListView1Col1.Text = "Reparto"
        Me.ListView1Col1.Width = 70
        '
        'ListView1Col2
        '
        Me.ListView1Col2.Text = "Aliquota"
        Me.ListView1Col2.Width = 70
        '
        'ListView1Col3
        '
        Me.ListView1Col3.Text = "Importo"
        Me.ListView1Col3.Width = 90
        '
        'ListView1Col4
        '
        Me.ListView1Col4.Text = "Operazioni"
        Me.ListView1Col4.Width = 70
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListView1Col0, Me.ListView1Col1, Me.ListView1Col2, Me.ListView1Col3, Me.ListView1Col4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 410)
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ListView2Col0
        '
        Me.ListView2Col0.Text = "Aliquota"
        Me.ListView2Col0.Width = 80
        '
        'ListView2Col1
        '
        Me.ListView2Col1.Text = "Importo"
        Me.ListView2Col1.Width = 140
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListView2Col0, Me.ListView2Col1})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(422, 42)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(250, 410)
        Me.ListView2.TabIndex = 13
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'LabTotale
        '
        Me.LabTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabTotale.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabTotale.Location = New System.Drawing.Point(12, 466)
        Me.LabTotale.Name = "LabTotale"
        Me.LabTotale.Size = New System.Drawing.Size(400, 24)
        Me.LabTotale.TabIndex = 14
        Me.LabTotale.Text = ""
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChiudi.Location = New System.Drawing.Point(597, 462)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(75, 29)
        Me.ButtonChiudi.TabIndex = 15
        Me.ButtonChiudi.Text = "Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'FrmCorrispettivi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(684, 501)
        Me.Text = "Gestione Corrispettivi"
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.LabTotale)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ButtonCerca)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmCorrispettivi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonCerca As System.Windows.Forms.Button
    Friend WithEvents ListView1Col0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ListView2Col0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents LabTotale As System.Windows.Forms.Label
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
End Class
