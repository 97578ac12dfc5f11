<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocumenti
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
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ListView1Col0 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col1 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col2 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col3 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col4 = New System.Windows.Forms.ColumnHeader
        Me.ListView1Col5 = New System.Windows.Forms.ColumnHeader
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ButtonNuovo = New System.Windows.Forms.Button
        Me.ButtonApri = New System.Windows.Forms.Button
        Me.ButtonElimina = New System.Windows.Forms.Button
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Documenti"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(76, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(202, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox2.TabIndex = 2
        '
        'ListView1Col0
        '
        Me.ListView1Col0.Text = "Numero"
        Me.ListView1Col0.Width = 80
        '
        'ListView1Col1
        '
        Me.ListView1Col1.Text = "Data"
        Me.ListView1Col1.Width = 100
        '
        'ListView1Col2
        '
        Me.ListView1Col2.Text = "Intestatario"
        Me.ListView1Col2.Width = 330
        '
        'ListView1Col3
        '
        Me.ListView1Col3.Text = "Imponibile"
        Me.ListView1Col3.Width = 80
        '
        'ListView1Col4
        '
        Me.ListView1Col4.Text = "Imposta"
        Me.ListView1Col4.Width = 70
        '
        'ListView1Col5
        '
        Me.ListView1Col5.Text = "Totale"
        Me.ListView1Col5.Width = 80
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ListView1Col0, Me.ListView1Col1, Me.ListView1Col2, Me.ListView1Col3, Me.ListView1Col4, Me.ListView1Col5})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 42)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(760, 430)
        Me.ListView1.TabIndex = 9
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ButtonNuovo
        '
        Me.ButtonNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonNuovo.Location = New System.Drawing.Point(12, 482)
        Me.ButtonNuovo.Name = "ButtonNuovo"
        Me.ButtonNuovo.Size = New System.Drawing.Size(75, 29)
        Me.ButtonNuovo.TabIndex = 10
        Me.ButtonNuovo.Text = "Nuovo"
        Me.ButtonNuovo.UseVisualStyleBackColor = True
        '
        'ButtonApri
        '
        Me.ButtonApri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonApri.Location = New System.Drawing.Point(93, 482)
        Me.ButtonApri.Name = "ButtonApri"
        Me.ButtonApri.Size = New System.Drawing.Size(75, 29)
        Me.ButtonApri.TabIndex = 11
        Me.ButtonApri.Text = "Apri"
        Me.ButtonApri.UseVisualStyleBackColor = True
        '
        'ButtonElimina
        '
        Me.ButtonElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonElimina.Location = New System.Drawing.Point(174, 482)
        Me.ButtonElimina.Name = "ButtonElimina"
        Me.ButtonElimina.Size = New System.Drawing.Size(75, 29)
        Me.ButtonElimina.TabIndex = 12
        Me.ButtonElimina.Text = "Elimina"
        Me.ButtonElimina.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChiudi.Location = New System.Drawing.Point(697, 482)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(75, 29)
        Me.ButtonChiudi.TabIndex = 13
        Me.ButtonChiudi.Text = "Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'FrmDocumenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(784, 521)
        Me.Text = "Gestione Documenti"
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.ButtonElimina)
        Me.Controls.Add(Me.ButtonApri)
        Me.Controls.Add(Me.ButtonNuovo)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmDocumenti"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView1Col0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1Col5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ButtonNuovo As System.Windows.Forms.Button
    Friend WithEvents ButtonApri As System.Windows.Forms.Button
    Friend WithEvents ButtonElimina As System.Windows.Forms.Button
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
End Class
