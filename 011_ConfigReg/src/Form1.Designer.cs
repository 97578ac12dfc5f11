using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ConfigReg
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class Form1 : Form
    {
        public Form1()
        {
            Load += new EventHandler(Form1_Load);
            AppPath = My.MyProject.Application.Info.DirectoryPath + @"\";
            DatiPath = AppPath + @"ECR\";
            index = 0;
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;

        private Button _Button1;
        private Button _Button2;
        private ComboBox _ComboBox1;
        private Button _Button3;

        private FileText RegCassa;
        private string AppPath;
        private string DatiPath;
        private short index;
        private string[] DatiPorta;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(Form1));
            GroupBox1 = new GroupBox();
            CheckBox1 = new CheckBox();
            ComboBox1 = new ComboBox();
            Button1 = new Button();
            Button2 = new Button();
            GroupBox2 = new GroupBox();
            TextBox4 = new TextBox();
            Label5 = new Label();
            TextBox3 = new TextBox();
            Label4 = new Label();
            TextBox2 = new TextBox();
            Label3 = new Label();
            TextBox1 = new TextBox();
            Label2 = new Label();
            ComboBox2 = new ComboBox();
            Label1 = new Label();
            GroupBox3 = new GroupBox();
            TextBox8 = new TextBox();
            Label10 = new Label();
            ComboBox3 = new ComboBox();
            Label9 = new Label();
            TextBox7 = new TextBox();
            Label8 = new Label();
            TextBox6 = new TextBox();
            Label7 = new Label();
            TextBox5 = new TextBox();
            Label6 = new Label();
            GroupBox4 = new GroupBox();
            TextBox9 = new TextBox();
            Label11 = new Label();
            GroupBox5 = new GroupBox();
            Button3 = new Button();
            GroupBox1.SuspendLayout();
            GroupBox2.SuspendLayout();
            GroupBox3.SuspendLayout();
            GroupBox4.SuspendLayout();
            GroupBox5.SuspendLayout();
            this.SuspendLayout();
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(CheckBox1);
            GroupBox1.Controls.Add(ComboBox1);
            GroupBox1.Location = new Point(12, 12);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new Size(209, 132);
            GroupBox1.TabIndex = 0;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Seleziona Registratore di Cassa: ";
            // 
            // CheckBox1
            // 
            CheckBox1.AutoSize = true;
            CheckBox1.Checked = true;
            CheckBox1.CheckState = CheckState.Checked;
            CheckBox1.Location = new Point(6, 22);
            CheckBox1.Name = "CheckBox1";
            CheckBox1.Size = new Size(156, 17);
            CheckBox1.TabIndex = 1;
            CheckBox1.Text = "Registratore di Cassa Attivo";
            CheckBox1.UseVisualStyleBackColor = true;
            // 
            // ComboBox1
            // 
            ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            ComboBox1.FormattingEnabled = true;
            ComboBox1.Location = new Point(6, 54);
            ComboBox1.Name = "ComboBox1";
            ComboBox1.Size = new Size(184, 21);
            ComboBox1.TabIndex = 0;
            // 
            // Button1
            // 
            Button1.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Right);
            Button1.Location = new Point(351, 359);
            Button1.Name = "Button1";
            Button1.Size = new Size(75, 23);
            Button1.TabIndex = 1;
            Button1.Text = "Esci";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            Button2.Anchor = (AnchorStyles)(AnchorStyles.Bottom | AnchorStyles.Right);
            Button2.Location = new Point(253, 359);
            Button2.Name = "Button2";
            Button2.Size = new Size(92, 23);
            Button2.TabIndex = 2;
            Button2.Text = "Salva";
            Button2.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(TextBox4);
            GroupBox2.Controls.Add(Label5);
            GroupBox2.Controls.Add(TextBox3);
            GroupBox2.Controls.Add(Label4);
            GroupBox2.Controls.Add(TextBox2);
            GroupBox2.Controls.Add(Label3);
            GroupBox2.Controls.Add(TextBox1);
            GroupBox2.Controls.Add(Label2);
            GroupBox2.Controls.Add(ComboBox2);
            GroupBox2.Controls.Add(Label1);
            GroupBox2.Location = new Point(227, 12);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new Size(200, 184);
            GroupBox2.TabIndex = 3;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Impostazioni Porta COM: ";
            // 
            // TextBox4
            // 
            TextBox4.Location = new Point(55, 142);
            TextBox4.Name = "TextBox4";
            TextBox4.Size = new Size(100, 20);
            TextBox4.TabIndex = 9;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new Point(6, 146);
            Label5.Name = "Label5";
            Label5.Size = new Size(44, 13);
            Label5.TabIndex = 8;
            Label5.Text = "BitStop:";
            // 
            // TextBox3
            // 
            TextBox3.Location = new Point(55, 111);
            TextBox3.Name = "TextBox3";
            TextBox3.Size = new Size(100, 20);
            TextBox3.TabIndex = 7;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new Point(6, 115);
            Label4.Name = "Label4";
            Label4.Size = new Size(47, 13);
            Label4.TabIndex = 6;
            Label4.Text = "DataBits";
            // 
            // TextBox2
            // 
            TextBox2.Location = new Point(55, 80);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new Size(100, 20);
            TextBox2.TabIndex = 5;
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Location = new Point(6, 84);
            Label3.Name = "Label3";
            Label3.Size = new Size(36, 13);
            Label3.TabIndex = 4;
            Label3.Text = "Parity:";
            // 
            // TextBox1
            // 
            TextBox1.Location = new Point(55, 50);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new Size(100, 20);
            TextBox1.TabIndex = 3;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new Point(6, 54);
            Label2.Name = "Label2";
            Label2.Size = new Size(48, 13);
            Label2.TabIndex = 2;
            Label2.Text = "Velocità:";
            // 
            // ComboBox2
            // 
            ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList;
            ComboBox2.FormattingEnabled = true;
            ComboBox2.Location = new Point(55, 19);
            ComboBox2.Name = "ComboBox2";
            ComboBox2.Size = new Size(56, 21);
            ComboBox2.TabIndex = 1;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new Point(10, 24);
            Label1.Name = "Label1";
            Label1.Size = new Size(37, 13);
            Label1.TabIndex = 0;
            Label1.Text = "COM: ";
            // 
            // GroupBox3
            // 
            GroupBox3.Controls.Add(TextBox8);
            GroupBox3.Controls.Add(Label10);
            GroupBox3.Controls.Add(ComboBox3);
            GroupBox3.Controls.Add(Label9);
            GroupBox3.Controls.Add(TextBox7);
            GroupBox3.Controls.Add(Label8);
            GroupBox3.Controls.Add(TextBox6);
            GroupBox3.Controls.Add(Label7);
            GroupBox3.Controls.Add(TextBox5);
            GroupBox3.Controls.Add(Label6);
            GroupBox3.Location = new Point(12, 150);
            GroupBox3.Name = "GroupBox3";
            GroupBox3.Size = new Size(209, 224);
            GroupBox3.TabIndex = 4;
            GroupBox3.TabStop = false;
            GroupBox3.Text = "Impostazioni RCH: ";
            // 
            // TextBox8
            // 
            TextBox8.Location = new Point(9, 188);
            TextBox8.Name = "TextBox8";
            TextBox8.Size = new Size(98, 20);
            TextBox8.TabIndex = 9;
            // 
            // Label10
            // 
            Label10.AutoSize = true;
            Label10.Location = new Point(6, 171);
            Label10.Name = "Label10";
            Label10.Size = new Size(91, 13);
            Label10.TabIndex = 8;
            Label10.Text = "Apertura Cassetto";
            // 
            // ComboBox3
            // 
            ComboBox3.DropDownStyle = ComboBoxStyle.DropDownList;
            ComboBox3.FormattingEnabled = true;
            ComboBox3.Location = new Point(51, 146);
            ComboBox3.Name = "ComboBox3";
            ComboBox3.Size = new Size(56, 21);
            ComboBox3.TabIndex = 7;
            // 
            // Label9
            // 
            Label9.AutoSize = true;
            Label9.Location = new Point(6, 151);
            Label9.Name = "Label9";
            Label9.Size = new Size(37, 13);
            Label9.TabIndex = 6;
            Label9.Text = "COM: ";
            // 
            // TextBox7
            // 
            TextBox7.Location = new Point(9, 119);
            TextBox7.Name = "TextBox7";
            TextBox7.Size = new Size(181, 20);
            TextBox7.TabIndex = 5;
            // 
            // Label8
            // 
            Label8.AutoSize = true;
            Label8.Location = new Point(6, 102);
            Label8.Name = "Label8";
            Label8.Size = new Size(120, 13);
            Label8.TabIndex = 4;
            Label8.Text = "Impostazioni Porta COM";
            // 
            // TextBox6
            // 
            TextBox6.Location = new Point(8, 77);
            TextBox6.Name = "TextBox6";
            TextBox6.Size = new Size(181, 20);
            TextBox6.TabIndex = 3;
            // 
            // Label7
            // 
            Label7.AutoSize = true;
            Label7.Location = new Point(5, 60);
            Label7.Name = "Label7";
            Label7.Size = new Size(80, 13);
            Label7.TabIndex = 2;
            Label7.Text = "Percorso Driver";
            // 
            // TextBox5
            // 
            TextBox5.Location = new Point(9, 37);
            TextBox5.Name = "TextBox5";
            TextBox5.Size = new Size(181, 20);
            TextBox5.TabIndex = 1;
            // 
            // Label6
            // 
            Label6.AutoSize = true;
            Label6.Location = new Point(6, 20);
            Label6.Name = "Label6";
            Label6.Size = new Size(97, 13);
            Label6.TabIndex = 0;
            Label6.Text = "Percorso Scontrino";
            // 
            // GroupBox4
            // 
            GroupBox4.Controls.Add(TextBox9);
            GroupBox4.Controls.Add(Label11);
            GroupBox4.Location = new Point(227, 12);
            GroupBox4.Name = "GroupBox4";
            GroupBox4.Size = new Size(200, 87);
            GroupBox4.TabIndex = 5;
            GroupBox4.TabStop = false;
            GroupBox4.Text = "Impostazione Percorso Fasy: ";
            // 
            // TextBox9
            // 
            TextBox9.Location = new Point(4, 42);
            TextBox9.Name = "TextBox9";
            TextBox9.Size = new Size(181, 20);
            TextBox9.TabIndex = 3;
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Location = new Point(1, 25);
            Label11.Name = "Label11";
            Label11.Size = new Size(97, 13);
            Label11.TabIndex = 2;
            Label11.Text = "Percorso Scontrino";
            // 
            // GroupBox5
            // 
            GroupBox5.Controls.Add(Button3);
            GroupBox5.Location = new Point(227, 12);
            GroupBox5.Name = "GroupBox5";
            GroupBox5.Size = new Size(200, 100);
            GroupBox5.TabIndex = 6;
            GroupBox5.TabStop = false;
            GroupBox5.Text = "Stampante Fiscale Epson FP90: ";
            // 
            // Button3
            // 
            Button3.Location = new Point(6, 25);
            Button3.Name = "Button3";
            Button3.Size = new Size(188, 62);
            Button3.TabIndex = 0;
            Button3.Text = "Installa Driver";
            Button3.UseVisualStyleBackColor = true;
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.Ivory;
            this.ClientSize = new Size(438, 394);
            this.Controls.Add(GroupBox5);
            this.Controls.Add(GroupBox4);
            this.Controls.Add(GroupBox3);
            this.Controls.Add(GroupBox2);
            this.Controls.Add(Button2);
            this.Controls.Add(Button1);
            this.Controls.Add(GroupBox1);
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.Name = "Form1";
            this.Text = "Configurazione Cassa";
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            GroupBox3.ResumeLayout(false);
            GroupBox3.PerformLayout();
            GroupBox4.ResumeLayout(false);
            GroupBox4.PerformLayout();
            GroupBox5.ResumeLayout(false);
            this.ResumeLayout(false);

        }

        internal virtual GroupBox GroupBox1 { get; set; }

        internal virtual Button Button1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerStepThrough()]
            set
            {
                if (_Button1 != null)
                {
                    _Button1.Click -= new EventHandler(Button1_Click);
                }

                _Button1 = value;
                if (_Button1 != null)
                {
                    _Button1.Click += new EventHandler(Button1_Click);
                }
            }
        }

        internal virtual Button Button2
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerStepThrough()]
            set
            {
                if (_Button2 != null)
                {
                    _Button2.Click -= new EventHandler(Button2_Salva_Click);
                }

                _Button2 = value;
                if (_Button2 != null)
                {
                    _Button2.Click += new EventHandler(Button2_Salva_Click);
                }
            }
        }

        internal virtual ComboBox ComboBox1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _ComboBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerStepThrough()]
            set
            {
                if (_ComboBox1 != null)
                {
                    _ComboBox1.SelectedIndexChanged -= new EventHandler(ComboBox1_SelectedIndexChanged);
                }

                _ComboBox1 = value;
                if (_ComboBox1 != null)
                {
                    _ComboBox1.SelectedIndexChanged += new EventHandler(ComboBox1_SelectedIndexChanged);
                }
            }
        }

        internal virtual CheckBox CheckBox1 { get; set; }
        internal virtual GroupBox GroupBox2 { get; set; }
        internal virtual ComboBox ComboBox2 { get; set; }
        internal virtual Label Label1 { get; set; }
        internal virtual TextBox TextBox4 { get; set; }
        internal virtual Label Label5 { get; set; }
        internal virtual TextBox TextBox3 { get; set; }
        internal virtual Label Label4 { get; set; }
        internal virtual TextBox TextBox2 { get; set; }
        internal virtual Label Label3 { get; set; }
        internal virtual TextBox TextBox1 { get; set; }
        internal virtual Label Label2 { get; set; }
        internal virtual GroupBox GroupBox3 { get; set; }
        internal virtual TextBox TextBox7 { get; set; }
        internal virtual Label Label8 { get; set; }
        internal virtual TextBox TextBox6 { get; set; }
        internal virtual Label Label7 { get; set; }
        internal virtual TextBox TextBox5 { get; set; }
        internal virtual Label Label6 { get; set; }
        internal virtual TextBox TextBox8 { get; set; }
        internal virtual Label Label10 { get; set; }
        internal virtual ComboBox ComboBox3 { get; set; }
        internal virtual Label Label9 { get; set; }
        internal virtual GroupBox GroupBox4 { get; set; }
        internal virtual TextBox TextBox9 { get; set; }
        internal virtual Label Label11 { get; set; }
        internal virtual GroupBox GroupBox5 { get; set; }

        internal virtual Button Button3
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerStepThrough()]
            set
            {
                if (_Button3 != null)
                {
                    _Button3.Click -= new EventHandler(Button3_Click);
                }

                _Button3 = value;
                if (_Button3 != null)
                {
                    _Button3.Click += new EventHandler(Button3_Click);
                }
            }
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            ProjectData.EndApp();
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            CaricaMisuratori();
        }

        // Carico i registratori di cassa
        private void CaricaMisuratori()
        {
            short i;
            short j;
            RegCassa = new FileText(DatiPath + "cassa.txt");
            j = 0;
            RegCassa.CharOpen = '[';
            RegCassa.CharClose = ']';
            RegCassa.Open();
            ComboBox1.Items.Clear();
            for (i = 0; i < RegCassa.numeroRighe; i++)
            {
                ComboBox1.Items.Add(RegCassa[i, 0]);
                if (Conversions.ToDouble(RegCassa[i, 1]) == 1d)
                    j = i;
            }

            ComboBox1.SelectedIndex = j;
        }

        private void impostaElementi()
        {
            TuttiInvisibili();
            switch (index)
            {
                case 0: // XON/SWEDA
                    {
                        CaricaSeriali();
                        break;
                    }
                case 1: // xon altro
                    {
                        CaricaSeriali();
                        break;
                    }
                case 2: // olivetti sweda
                    {
                        break;
                    }
                case 3: // olivetti altro
                    {
                        break;
                    }
                case 4: // RCH
                    {
                        CaricaRCH();
                        break;
                    }
                case 5: // Fasy
                    {
                        CaricaFasy();
                        break;
                    }
                case 6: // Epson Fp800
                    {
                        CaricaEpson();
                        break;
                    }
            }
        }

        // Nascondo tutti gli elementi
        private void TuttiInvisibili()
        {
            GroupBox2.Visible = false;
            GroupBox3.Visible = false;
            GroupBox4.Visible = false;
            GroupBox5.Visible = false;
        }

        // Carico porte seriali
        private void CaricaSeriali()
        {
            ComboBox2.Items.Clear();
            foreach (string str in My.MyProject.Computer.Ports.SerialPortNames)
                ComboBox2.Items.Add(str);
            if (ComboBox2.Items.Count > 0)
            {
                ComboBox2.SelectedIndex = 0;
            }

            // Carica vecchi cfg
            DatiPorta = System.IO.File.ReadAllLines(DatiPath + "CommXonSweda.txt");
            TextBox1.Text = DatiPorta[1];
            TextBox2.Text = DatiPorta[2];
            TextBox3.Text = DatiPorta[3];
            TextBox4.Text = DatiPorta[4];
            SelezionaPorta(ComboBox2, DatiPorta[0]);
            GroupBox2.Visible = true;
        }

        // Carico i settaggi RCHprintf
        private void CaricaRCH()
        {
            ComboBox3.Items.Clear();
            foreach (string str in My.MyProject.Computer.Ports.SerialPortNames)
                ComboBox3.Items.Add(str);
            if (ComboBox3.Items.Count > 0)
            {
                ComboBox3.SelectedIndex = 0;
            }

            // Carica vecchi cfg
            DatiPorta = System.IO.File.ReadAllLines(DatiPath + "RCHPath.txt");
            TextBox5.Text = DatiPorta[0];
            TextBox6.Text = DatiPorta[1];
            TextBox7.Text = DatiPorta[2];
            TextBox8.Text = DatiPorta[4];
            SelezionaPorta(ComboBox3, DatiPorta[3]);
            GroupBox3.Visible = true;
        }

        // Seleziono la porta salvata: quella il cui nome, dopo "COM", è il numero letto
        private static void SelezionaPorta(ComboBox porte, string numero)
        {
            for (int k = 0; k < porte.Items.Count; k++)
            {
                if (porte.Items[k].ToString().Substring(3) == numero)
                {
                    porte.SelectedIndex = k;
                    break;
                }
            }
        }

        private void ComboBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            index = checked((short)ComboBox1.SelectedIndex);
            impostaElementi();
        }

        // Carico Fasy path
        private void CaricaFasy()
        {
            // Carica vecchi cfg
            DatiPorta = System.IO.File.ReadAllLines(DatiPath + "Fasypath.txt");
            TextBox9.Text = DatiPorta[0];
            GroupBox4.Visible = true;
        }

        // Carico Epson FP800 path
        private void CaricaEpson()
        {
            GroupBox5.Visible = true;
        }

        private void Button3_Click(object sender, EventArgs e)
        {
            Interaction.MsgBox("Installazione Driver Stampante Fiscale Epson", MsgBoxStyle.Information);
            Interaction.Shell(AppPath + @"Setup Epson\Setup.exe", AppWinStyle.MinimizedFocus, false);
        }

        private void Button2_Salva_Click(object sender, EventArgs e)
        {
            switch (index)
            {
                case 0:
                    {
                        salvaDatiXonSweda();
                        break;
                    }

                case 1:
                    {
                        salvaDatiXonSweda();
                        break;
                    }

                case 2: // olivetti sweda
                    {
                        break;
                    }

                case 3: // olivetti altro
                    {
                        break;
                    }

                case 4: // RCH
                    {
                        SalvaRCH();
                        break;
                    }

                case 5:
                    {
                        SalvaFasy();
                        break;
                    }

                case 6: 
                    {
                        break;
                    }

                case 7: 
                    {
                        break;
                    }
            }

            SalvaRegistratore();
            Interaction.MsgBox("Dati Salvati!", MsgBoxStyle.Information);
        }

        // Salvo Dati XON / SWEDA
        private void salvaDatiXonSweda()
        {
            DatiPorta[0] = ComboBox2.Text.Substring(3, checked(ComboBox2.Text.Length - 3));
            DatiPorta[1] = TextBox1.Text;
            DatiPorta[2] = TextBox2.Text;
            DatiPorta[3] = TextBox3.Text;
            DatiPorta[4] = TextBox4.Text;
            System.IO.File.WriteAllLines(DatiPath + "CommXonSweda.txt", DatiPorta);
        }

        // Salvo settaggi RCHPrintf
        private void SalvaRCH()
        {
            DatiPorta[0] = TextBox5.Text;
            DatiPorta[1] = TextBox6.Text;
            DatiPorta[2] = TextBox7.Text;
            DatiPorta[3] = ComboBox3.Text.Substring(3, checked(ComboBox3.Text.Length - 3));
            DatiPorta[4] = TextBox8.Text;
            System.IO.File.WriteAllLines(DatiPath + "RCHPath.txt", DatiPorta);
        }

        // Salvo path Fasy
        private void SalvaFasy()
        {
            DatiPorta[0] = TextBox9.Text;
            System.IO.File.WriteAllLines(DatiPath + "Fasypath.txt", DatiPorta);
        }

        // Salvo il registratore scelto: in cassa.txt la riga selezionata a 1, le altre a 0
        private void SalvaRegistratore()
        {
            for (short i = 0; i < RegCassa.numeroRighe; i++)
                RegCassa[i, 1] = i == ComboBox1.SelectedIndex ? "1" : "0";
            RegCassa.save();
        }
    }
}
