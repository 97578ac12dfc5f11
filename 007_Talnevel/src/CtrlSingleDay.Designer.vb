<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlSingleDay
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.PaneCaption1 = New Talnevel.PaneCaption
        Me.CustomPanel1 = New Talnevel.CustomPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabGrassetto = New System.Windows.Forms.Label
        Me.LabNormale = New System.Windows.Forms.Label
        Me.CustomPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PaneCaption1
        '
        Me.PaneCaption1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PaneCaption1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PaneCaption1.Location = New System.Drawing.Point(0, 0)
        Me.PaneCaption1.Name = "PaneCaption1"
        Me.PaneCaption1.Size = New System.Drawing.Size(105, 19)
        Me.PaneCaption1.TabIndex = 0
        Me.PaneCaption1.Text = "28 febbraio"
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CustomPanel1.BackColor2 = System.Drawing.Color.LightYellow
        Me.CustomPanel1.BorderColor = System.Drawing.Color.Orange
        Me.CustomPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel1.BorderWidth = 2
        Me.CustomPanel1.Controls.Add(Me.LabNormale)
        Me.CustomPanel1.Controls.Add(Me.LabGrassetto)
        Me.CustomPanel1.Controls.Add(Me.PictureBox1)
        Me.CustomPanel1.Curvature = 8
        Me.CustomPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomPanel1.GradientMode = LinearGradientMode2.ForwardDiagonal
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 19)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(105, 73)
        Me.CustomPanel1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LabGrassetto
        '
        Me.LabGrassetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabGrassetto.BackColor = System.Drawing.Color.Transparent
        Me.LabGrassetto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabGrassetto.Location = New System.Drawing.Point(30, 4)
        Me.LabGrassetto.Name = "LabGrassetto"
        Me.LabGrassetto.Size = New System.Drawing.Size(71, 24)
        Me.LabGrassetto.TabIndex = 1
        '
        'LabNormale
        '
        Me.LabNormale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabNormale.BackColor = System.Drawing.Color.Transparent
        Me.LabNormale.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.LabNormale.Location = New System.Drawing.Point(4, 30)
        Me.LabNormale.Name = "LabNormale"
        Me.LabNormale.Size = New System.Drawing.Size(97, 39)
        Me.LabNormale.TabIndex = 2
        '
        'CtrlSingleDay
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CustomPanel1)
        Me.Controls.Add(Me.PaneCaption1)
        Me.Name = "CtrlSingleDay"
        Me.Size = New System.Drawing.Size(105, 92)
        Me.CustomPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PaneCaption1 As Talnevel.PaneCaption
    Friend WithEvents CustomPanel1 As Talnevel.CustomPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabGrassetto As System.Windows.Forms.Label
    Friend WithEvents LabNormale As System.Windows.Forms.Label

End Class
