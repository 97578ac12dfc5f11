<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrimo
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
        Me.Panel0 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabDitta = New System.Windows.Forms.Label
        Me.TxtDitta = New System.Windows.Forms.TextBox
        Me.Labindirizzo = New System.Windows.Forms.Label
        Me.Txtindirizzo = New System.Windows.Forms.TextBox
        Me.Labcap = New System.Windows.Forms.Label
        Me.Txtcap = New System.Windows.Forms.TextBox
        Me.LabCitta = New System.Windows.Forms.Label
        Me.TxtCitta = New System.Windows.Forms.TextBox
        Me.Labprov = New System.Windows.Forms.Label
        Me.Txtprov = New System.Windows.Forms.TextBox
        Me.Labpiva = New System.Windows.Forms.Label
        Me.Txtpiva = New System.Windows.Forms.TextBox
        Me.LabCodFisc = New System.Windows.Forms.Label
        Me.TxtCodFisc = New System.Windows.Forms.TextBox
        Me.Labtelefono = New System.Windows.Forms.Label
        Me.Txttelefono = New System.Windows.Forms.TextBox
        Me.Labcell = New System.Windows.Forms.Label
        Me.Txtcell = New System.Windows.Forms.TextBox
        Me.LabFax = New System.Windows.Forms.Label
        Me.TxtFax = New System.Windows.Forms.TextBox
        Me.Labemail = New System.Windows.Forms.Label
        Me.Txtemail = New System.Windows.Forms.TextBox
        Me.Laburl = New System.Windows.Forms.Label
        Me.Txturl = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonIndietro = New System.Windows.Forms.Button
        Me.ButtonAvanti = New System.Windows.Forms.Button
        Me.ButtonAnnulla = New System.Windows.Forms.Button
        Me.Panel0.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel0
        '
        Me.Panel0.Controls.Add(Me.Label2)
        Me.Panel0.Controls.Add(Me.Label1)
        Me.Panel0.Location = New System.Drawing.Point(12, 12)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(460, 300)
        Me.Panel0.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Benvenuto in Talnevel"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(460, 120)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Per attivare il programma inserire i dati della ditta e inviarli alla Lanlara Software."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtDitta)
        Me.Panel1.Controls.Add(Me.Txttelefono)
        Me.Panel1.Controls.Add(Me.Labpiva)
        Me.Panel1.Controls.Add(Me.TxtCitta)
        Me.Panel1.Controls.Add(Me.Labcell)
        Me.Panel1.Controls.Add(Me.Labcap)
        Me.Panel1.Controls.Add(Me.Labtelefono)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtCodFisc)
        Me.Panel1.Controls.Add(Me.Laburl)
        Me.Panel1.Controls.Add(Me.Txtcell)
        Me.Panel1.Controls.Add(Me.Labemail)
        Me.Panel1.Controls.Add(Me.Txtindirizzo)
        Me.Panel1.Controls.Add(Me.Txturl)
        Me.Panel1.Controls.Add(Me.Txtemail)
        Me.Panel1.Controls.Add(Me.LabDitta)
        Me.Panel1.Controls.Add(Me.LabFax)
        Me.Panel1.Controls.Add(Me.Txtprov)
        Me.Panel1.Controls.Add(Me.Txtcap)
        Me.Panel1.Controls.Add(Me.Labindirizzo)
        Me.Panel1.Controls.Add(Me.LabCodFisc)
        Me.Panel1.Controls.Add(Me.Labprov)
        Me.Panel1.Controls.Add(Me.TxtFax)
        Me.Panel1.Controls.Add(Me.Txtpiva)
        Me.Panel1.Controls.Add(Me.LabCitta)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(460, 300)
        Me.Panel1.TabIndex = 3
        Me.Panel1.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(460, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Dati della ditta"
        '
        'LabDitta
        '
        Me.LabDitta.Location = New System.Drawing.Point(0, 33)
        Me.LabDitta.Name = "LabDitta"
        Me.LabDitta.Size = New System.Drawing.Size(110, 18)
        Me.LabDitta.TabIndex = 5
        Me.LabDitta.Text = "Ragione sociale"
        '
        'TxtDitta
        '
        Me.TxtDitta.Location = New System.Drawing.Point(115, 30)
        Me.TxtDitta.Name = "TxtDitta"
        Me.TxtDitta.Size = New System.Drawing.Size(330, 20)
        Me.TxtDitta.TabIndex = 6
        '
        'Labindirizzo
        '
        Me.Labindirizzo.Location = New System.Drawing.Point(0, 55)
        Me.Labindirizzo.Name = "Labindirizzo"
        Me.Labindirizzo.Size = New System.Drawing.Size(110, 18)
        Me.Labindirizzo.TabIndex = 7
        Me.Labindirizzo.Text = "Indirizzo"
        '
        'Txtindirizzo
        '
        Me.Txtindirizzo.Location = New System.Drawing.Point(115, 52)
        Me.Txtindirizzo.Name = "Txtindirizzo"
        Me.Txtindirizzo.Size = New System.Drawing.Size(330, 20)
        Me.Txtindirizzo.TabIndex = 8
        '
        'Labcap
        '
        Me.Labcap.Location = New System.Drawing.Point(0, 77)
        Me.Labcap.Name = "Labcap"
        Me.Labcap.Size = New System.Drawing.Size(110, 18)
        Me.Labcap.TabIndex = 9
        Me.Labcap.Text = "CAP"
        '
        'Txtcap
        '
        Me.Txtcap.Location = New System.Drawing.Point(115, 74)
        Me.Txtcap.Name = "Txtcap"
        Me.Txtcap.Size = New System.Drawing.Size(330, 20)
        Me.Txtcap.TabIndex = 10
        '
        'LabCitta
        '
        Me.LabCitta.Location = New System.Drawing.Point(0, 99)
        Me.LabCitta.Name = "LabCitta"
        Me.LabCitta.Size = New System.Drawing.Size(110, 18)
        Me.LabCitta.TabIndex = 11
        Me.LabCitta.Text = "Città"
        '
        'TxtCitta
        '
        Me.TxtCitta.Location = New System.Drawing.Point(115, 96)
        Me.TxtCitta.Name = "TxtCitta"
        Me.TxtCitta.Size = New System.Drawing.Size(330, 20)
        Me.TxtCitta.TabIndex = 12
        '
        'Labprov
        '
        Me.Labprov.Location = New System.Drawing.Point(0, 121)
        Me.Labprov.Name = "Labprov"
        Me.Labprov.Size = New System.Drawing.Size(110, 18)
        Me.Labprov.TabIndex = 13
        Me.Labprov.Text = "Provincia"
        '
        'Txtprov
        '
        Me.Txtprov.Location = New System.Drawing.Point(115, 118)
        Me.Txtprov.Name = "Txtprov"
        Me.Txtprov.Size = New System.Drawing.Size(330, 20)
        Me.Txtprov.TabIndex = 14
        '
        'Labpiva
        '
        Me.Labpiva.Location = New System.Drawing.Point(0, 143)
        Me.Labpiva.Name = "Labpiva"
        Me.Labpiva.Size = New System.Drawing.Size(110, 18)
        Me.Labpiva.TabIndex = 15
        Me.Labpiva.Text = "Partita IVA"
        '
        'Txtpiva
        '
        Me.Txtpiva.Location = New System.Drawing.Point(115, 140)
        Me.Txtpiva.Name = "Txtpiva"
        Me.Txtpiva.Size = New System.Drawing.Size(330, 20)
        Me.Txtpiva.TabIndex = 16
        '
        'LabCodFisc
        '
        Me.LabCodFisc.Location = New System.Drawing.Point(0, 165)
        Me.LabCodFisc.Name = "LabCodFisc"
        Me.LabCodFisc.Size = New System.Drawing.Size(110, 18)
        Me.LabCodFisc.TabIndex = 17
        Me.LabCodFisc.Text = "Codice fiscale"
        '
        'TxtCodFisc
        '
        Me.TxtCodFisc.Location = New System.Drawing.Point(115, 162)
        Me.TxtCodFisc.Name = "TxtCodFisc"
        Me.TxtCodFisc.Size = New System.Drawing.Size(330, 20)
        Me.TxtCodFisc.TabIndex = 18
        '
        'Labtelefono
        '
        Me.Labtelefono.Location = New System.Drawing.Point(0, 187)
        Me.Labtelefono.Name = "Labtelefono"
        Me.Labtelefono.Size = New System.Drawing.Size(110, 18)
        Me.Labtelefono.TabIndex = 19
        Me.Labtelefono.Text = "Telefono"
        '
        'Txttelefono
        '
        Me.Txttelefono.Location = New System.Drawing.Point(115, 184)
        Me.Txttelefono.Name = "Txttelefono"
        Me.Txttelefono.Size = New System.Drawing.Size(330, 20)
        Me.Txttelefono.TabIndex = 20
        '
        'Labcell
        '
        Me.Labcell.Location = New System.Drawing.Point(0, 209)
        Me.Labcell.Name = "Labcell"
        Me.Labcell.Size = New System.Drawing.Size(110, 18)
        Me.Labcell.TabIndex = 21
        Me.Labcell.Text = "Cellulare"
        '
        'Txtcell
        '
        Me.Txtcell.Location = New System.Drawing.Point(115, 206)
        Me.Txtcell.Name = "Txtcell"
        Me.Txtcell.Size = New System.Drawing.Size(330, 20)
        Me.Txtcell.TabIndex = 22
        '
        'LabFax
        '
        Me.LabFax.Location = New System.Drawing.Point(0, 231)
        Me.LabFax.Name = "LabFax"
        Me.LabFax.Size = New System.Drawing.Size(110, 18)
        Me.LabFax.TabIndex = 23
        Me.LabFax.Text = "Fax"
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(115, 228)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(330, 20)
        Me.TxtFax.TabIndex = 24
        '
        'Labemail
        '
        Me.Labemail.Location = New System.Drawing.Point(0, 253)
        Me.Labemail.Name = "Labemail"
        Me.Labemail.Size = New System.Drawing.Size(110, 18)
        Me.Labemail.TabIndex = 25
        Me.Labemail.Text = "E-mail"
        '
        'Txtemail
        '
        Me.Txtemail.Location = New System.Drawing.Point(115, 250)
        Me.Txtemail.Name = "Txtemail"
        Me.Txtemail.Size = New System.Drawing.Size(330, 20)
        Me.Txtemail.TabIndex = 26
        '
        'Laburl
        '
        Me.Laburl.Location = New System.Drawing.Point(0, 275)
        Me.Laburl.Name = "Laburl"
        Me.Laburl.Size = New System.Drawing.Size(110, 18)
        Me.Laburl.TabIndex = 27
        Me.Laburl.Text = "Sito web"
        '
        'Txturl
        '
        Me.Txturl.Location = New System.Drawing.Point(115, 272)
        Me.Txturl.Name = "Txturl"
        Me.Txturl.Size = New System.Drawing.Size(330, 20)
        Me.Txturl.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(460, 300)
        Me.Panel2.TabIndex = 29
        Me.Panel2.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(460, 24)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Attivazione"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(460, 200)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = ""
        '
        'ButtonIndietro
        '
        Me.ButtonIndietro.Location = New System.Drawing.Point(235, 322)
        Me.ButtonIndietro.Name = "ButtonIndietro"
        Me.ButtonIndietro.Size = New System.Drawing.Size(75, 29)
        Me.ButtonIndietro.TabIndex = 32
        Me.ButtonIndietro.Text = "< Indietro"
        Me.ButtonIndietro.UseVisualStyleBackColor = True
        '
        'ButtonAvanti
        '
        Me.ButtonAvanti.Location = New System.Drawing.Point(316, 322)
        Me.ButtonAvanti.Name = "ButtonAvanti"
        Me.ButtonAvanti.Size = New System.Drawing.Size(75, 29)
        Me.ButtonAvanti.TabIndex = 33
        Me.ButtonAvanti.Text = "Avanti >"
        Me.ButtonAvanti.UseVisualStyleBackColor = True
        '
        'ButtonAnnulla
        '
        Me.ButtonAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAnnulla.Location = New System.Drawing.Point(397, 322)
        Me.ButtonAnnulla.Name = "ButtonAnnulla"
        Me.ButtonAnnulla.Size = New System.Drawing.Size(75, 29)
        Me.ButtonAnnulla.TabIndex = 34
        Me.ButtonAnnulla.Text = "Annulla"
        Me.ButtonAnnulla.UseVisualStyleBackColor = True
        '
        'FrmPrimo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.CancelButton = Me.ButtonAnnulla
        Me.TopMost = True
        Me.Text = "Attivazione di Talnevel"
        Me.Controls.Add(Me.ButtonAnnulla)
        Me.Controls.Add(Me.ButtonAvanti)
        Me.Controls.Add(Me.ButtonIndietro)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel0)
        Me.Name = "FrmPrimo"
        Me.Panel0.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel0 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabDitta As System.Windows.Forms.Label
    Friend WithEvents TxtDitta As System.Windows.Forms.TextBox
    Friend WithEvents Labindirizzo As System.Windows.Forms.Label
    Friend WithEvents Txtindirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Labcap As System.Windows.Forms.Label
    Friend WithEvents Txtcap As System.Windows.Forms.TextBox
    Friend WithEvents LabCitta As System.Windows.Forms.Label
    Friend WithEvents TxtCitta As System.Windows.Forms.TextBox
    Friend WithEvents Labprov As System.Windows.Forms.Label
    Friend WithEvents Txtprov As System.Windows.Forms.TextBox
    Friend WithEvents Labpiva As System.Windows.Forms.Label
    Friend WithEvents Txtpiva As System.Windows.Forms.TextBox
    Friend WithEvents LabCodFisc As System.Windows.Forms.Label
    Friend WithEvents TxtCodFisc As System.Windows.Forms.TextBox
    Friend WithEvents Labtelefono As System.Windows.Forms.Label
    Friend WithEvents Txttelefono As System.Windows.Forms.TextBox
    Friend WithEvents Labcell As System.Windows.Forms.Label
    Friend WithEvents Txtcell As System.Windows.Forms.TextBox
    Friend WithEvents LabFax As System.Windows.Forms.Label
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents Labemail As System.Windows.Forms.Label
    Friend WithEvents Txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Laburl As System.Windows.Forms.Label
    Friend WithEvents Txturl As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonIndietro As System.Windows.Forms.Button
    Friend WithEvents ButtonAvanti As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
