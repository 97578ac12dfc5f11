<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlSingleDaySettimana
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
        Me.CustomPanel2 = New Talnevel.CustomPanel
        Me.PaneCaption1 = New Talnevel.PaneCaption
        Me.SuspendLayout()
        '
        'CustomPanel2
        '
        Me.CustomPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CustomPanel2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.CustomPanel2.BackColor2 = System.Drawing.Color.LightYellow
        Me.CustomPanel2.BorderColor = System.Drawing.Color.Orange
        Me.CustomPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel2.BorderWidth = 2
        Me.CustomPanel2.Curvature = 8
        Me.CustomPanel2.GradientMode = Talnevel.LinearGradientMode2.ForwardDiagonal
        Me.CustomPanel2.Location = New System.Drawing.Point(0, 21)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(122, 479)
        Me.CustomPanel2.TabIndex = 14
        '
        'PaneCaption1
        '
        Me.PaneCaption1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaneCaption1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PaneCaption1.Location = New System.Drawing.Point(0, 0)
        Me.PaneCaption1.Name = "PaneCaption1"
        Me.PaneCaption1.Size = New System.Drawing.Size(122, 19)
        Me.PaneCaption1.TabIndex = 13
        Me.PaneCaption1.Text = "28 febbraio"
        '
        'CtrlSingleDaySettimana
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Controls.Add(Me.CustomPanel2)
        Me.Controls.Add(Me.PaneCaption1)
        Me.Name = "CtrlSingleDaySettimana"
        Me.Size = New System.Drawing.Size(123, 503)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PaneCaption1 As Talnevel.PaneCaption
    Friend WithEvents CustomPanel2 As Talnevel.CustomPanel

End Class
