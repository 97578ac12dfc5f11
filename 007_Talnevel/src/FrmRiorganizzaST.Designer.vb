<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRiorganizzaST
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
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ButtonSu = New System.Windows.Forms.Button
        Me.ButtonGiu = New System.Windows.Forms.Button
        Me.ButtonSalva = New System.Windows.Forms.Button
        Me.ButtonChiudi = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(240, 342)
        Me.ListBox1.TabIndex = 0
        '
        'ButtonSu
        '
        Me.ButtonSu.Location = New System.Drawing.Point(262, 12)
        Me.ButtonSu.Name = "ButtonSu"
        Me.ButtonSu.Size = New System.Drawing.Size(80, 40)
        Me.ButtonSu.TabIndex = 1
        Me.ButtonSu.Text = "Su"
        Me.ButtonSu.UseVisualStyleBackColor = True
        '
        'ButtonGiu
        '
        Me.ButtonGiu.Location = New System.Drawing.Point(262, 58)
        Me.ButtonGiu.Name = "ButtonGiu"
        Me.ButtonGiu.Size = New System.Drawing.Size(80, 40)
        Me.ButtonGiu.TabIndex = 2
        Me.ButtonGiu.Text = "Giù"
        Me.ButtonGiu.UseVisualStyleBackColor = True
        '
        'ButtonSalva
        '
        Me.ButtonSalva.Location = New System.Drawing.Point(186, 362)
        Me.ButtonSalva.Name = "ButtonSalva"
        Me.ButtonSalva.Size = New System.Drawing.Size(75, 29)
        Me.ButtonSalva.TabIndex = 3
        Me.ButtonSalva.Text = "Salva"
        Me.ButtonSalva.UseVisualStyleBackColor = True
        '
        'ButtonChiudi
        '
        Me.ButtonChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonChiudi.Location = New System.Drawing.Point(267, 362)
        Me.ButtonChiudi.Name = "ButtonChiudi"
        Me.ButtonChiudi.Size = New System.Drawing.Size(75, 29)
        Me.ButtonChiudi.TabIndex = 4
        Me.ButtonChiudi.Text = "Chiudi"
        Me.ButtonChiudi.UseVisualStyleBackColor = True
        '
        'FrmRiorganizzaST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(354, 401)
        Me.CancelButton = Me.ButtonChiudi
        Me.Text = "Ordine delle sottocategorie"
        Me.Controls.Add(Me.ButtonChiudi)
        Me.Controls.Add(Me.ButtonSalva)
        Me.Controls.Add(Me.ButtonGiu)
        Me.Controls.Add(Me.ButtonSu)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "FrmRiorganizzaST"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ButtonSu As System.Windows.Forms.Button
    Friend WithEvents ButtonGiu As System.Windows.Forms.Button
    Friend WithEvents ButtonSalva As System.Windows.Forms.Button
    Friend WithEvents ButtonChiudi As System.Windows.Forms.Button
End Class
