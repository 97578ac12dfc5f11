<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Orologio
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: the following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Orologio))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PBClock = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfessionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.PBClock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'PBClock
        '
        Me.PBClock.BackColor = System.Drawing.Color.Transparent
        Me.PBClock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBClock.Image = CType(resources.GetObject("PBClock.Image"), System.Drawing.Image)
        Me.PBClock.Location = New System.Drawing.Point(0, 0)
        Me.PBClock.Name = "PBClock"
        Me.PBClock.Size = New System.Drawing.Size(119, 119)
        Me.PBClock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBClock.TabIndex = 0
        Me.PBClock.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlueToolStripMenuItem, Me.ProfessionalToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 48)
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.BlueToolStripMenuItem.Text = "Blue Night"
        '
        'ProfessionalToolStripMenuItem
        '
        Me.ProfessionalToolStripMenuItem.Name = "ProfessionalToolStripMenuItem"
        Me.ProfessionalToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ProfessionalToolStripMenuItem.Text = "Classic"
        '
        'Orologio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Controls.Add(Me.PBClock)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Name = "Orologio"
        Me.Size = New System.Drawing.Size(119, 119)
        CType(Me.PBClock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PBClock As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessionalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
