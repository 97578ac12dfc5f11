<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVediNote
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
        Me.ListView1Col0 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col1 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col2 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col3 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col4 = New System.Windows.Forms.ColumnHeader
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ButtonSposta = New System.Windows.Forms.Button
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Operazioni che usano la voce da eliminare:"
        '
        'ListView1Col0
        '
        Me.ListView1Col0.Text = "Numero"
        Me.ListView1Col0.Width = 60
        '
        'ListView1Col1
        '
        Me.ListView1Col1.Text = "Beneficiario"
        Me.ListView1Col1.Width = 200
        '
        'ListView1Col2
        '
        Me.ListView1Col2.Text = "Data"
        Me.ListView1Col2.Width = 100
        '
        'ListView1Col3
        '
        Me.ListView1Col3.Text = "Entrata"
        Me.ListView1Col3.Width = 90
        '
        'ListView1Col4
        '
        Me.ListView1Col4.Text = "Uscita"
        Me.ListView1Col4.Width = 90
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListView1Col0, Me.ListView1Col1, Me.ListView1Col2, Me.ListView1Col3, Me.ListView1Col4})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 30)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(560, 250)
        Me.ListView1.TabIndex = 6
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 293)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Sposta in"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(112, 290)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox1.TabIndex = 8
        '
        'ButtonSposta
        '
        Me.ButtonSposta.Location = New System.Drawing.Point(370, 288)
        Me.ButtonSposta.Name = "ButtonSposta"
        Me.ButtonSposta.Size = New System.Drawing.Size(100, 25)
        Me.ButtonSposta.TabIndex = 9
        Me.ButtonSposta.Text = "Sposta tutte"
        Me.ButtonSposta.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.Location = New System.Drawing.Point(497, 322)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(75, 29)
        Me.ButtonChiudi.TabIndex = 10
        Me.ButtonChiudi.Text = "Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'FrmVediNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.CancelButton = Me.ButtonChiudi
        Me.Text = "Elementi da Modificare"
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.ButtonSposta)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmVediNote"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListView1Col0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSposta As System.Windows.Forms.Button
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
End Class
