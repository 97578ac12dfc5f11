<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAvvio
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
        Me.components = New System.ComponentModel.Container
        Me.ToolBar2 = New System.Windows.Forms.ToolBar
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PhotoListView1 = New Talnevel.PhotoListView
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar2
        '
        Me.ToolBar2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar2.ButtonSize = New System.Drawing.Size(76, 55)
        Me.ToolBar2.DropDownArrows = True
        Me.ToolBar2.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.ShowToolTips = True
        Me.ToolBar2.Size = New System.Drawing.Size(834, 62)
        Me.ToolBar2.TabIndex = 11
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(585, 84)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(249, 229)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'PhotoListView1
        '
        Me.PhotoListView1.AllowDrop = True
        Me.PhotoListView1.LabelEdit = True
        Me.PhotoListView1.Location = New System.Drawing.Point(12, 72)
        Me.PhotoListView1.MultiSelect = False
        Me.PhotoListView1.Name = "PhotoListView1"
        Me.PhotoListView1.Size = New System.Drawing.Size(567, 512)
        Me.PhotoListView1.TabIndex = 0
        Me.PhotoListView1.UseCompatibleStateImageBehavior = False
        '
        'FrmAvvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 646)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolBar2)
        Me.Controls.Add(Me.PhotoListView1)
        Me.Name = "FrmAvvio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FrmAvvio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PhotoListView1 As Talnevel.PhotoListView
    Friend WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
