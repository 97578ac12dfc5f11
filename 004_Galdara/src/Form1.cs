/*
 * Sends the lines of a text file to a serial port, one per timer tick, and then exits. On load the
 * hidden form reads three files from the ECR folder beside the executable: timer intervals, port
 * settings and the lines to send. InviaAllaCassa configures and opens the port and starts the
 * timer. Timer1_Tick writes the line at contatore and advances it, and after the last line it
 * closes the port and ends the application. caricaDati must run first, since both methods index
 * the arrays it fills.
 */
namespace Galdara {
    using System;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Windows.Forms;
    using System.IO;
    using System.IO.Ports;
    
    
    public partial class Form1 : System.Windows.Forms.Form {
        
        private string[] ImpVel;
        
        /// <summary>
        /// Port settings, one per line: COM number, baud rate, parity letter, data bits and stop
        /// bits.
        /// </summary>
        private string[] Porta;
        
        private string[] scontrino;
        
        private string AppPath;
        
        private string DatiPath;
        
        private string DriveLab;
        
        /// <summary>
        /// Index into scontrino of the next line to write.
        /// </summary>
        private short contatore;

        public Form1() {
            this.Load += new System.EventHandler(this.Form1_Load);
            AppPath = My.MyProject.Application.Info.DirectoryPath + "\\";
            DatiPath = (this.AppPath + "ECR\\");
            // Drive of the system folder, e.g. "C:\" for "C:\Windows\system32"; "\" (the root) where
            // there is none (Mono leaves SystemDirectory empty).
            this.DriveLab = (Strings.Left(System.Environment.SystemDirectory, 2) + "\\");
            contatore = 0;
            this.InitializeComponent();
        }

        private void Form1_Load(object sender, System.EventArgs e) {
            this.Hide();
            this.caricaDati();
            Timer1.Interval = Conversions.ToInteger(ImpVel[0]);
            this.InviaAllaCassa();
        }

        private void caricaDati() {
            ImpVel = System.IO.File.ReadAllLines((DatiPath + "ImpVel.txt"));
            Porta = System.IO.File.ReadAllLines((DatiPath + "CommXonSweda.txt"));
            scontrino = System.IO.File.ReadAllLines((DatiPath + "Scontrino.txt"));
        }

        private void InviaAllaCassa() {
            if ((SerialPort1.IsOpen == false)) {
                this.SerialPort1.PortName = ("COM" + Porta[0]);
                this.SerialPort1.BaudRate = Conversions.ToInteger(Porta[1]);
                // Only N, in either case, gives no parity; any other letter gives even parity.
                if ((Porta[2].ToUpper() == "N")) {
                    this.SerialPort1.Parity = System.IO.Ports.Parity.None;
                }
                else {
                    this.SerialPort1.Parity = System.IO.Ports.Parity.Even;
                }
                this.SerialPort1.DataBits = Conversions.ToInteger(Porta[3]);
                // Porta[4] is read as a number; 0 gives one stop bit, as no port sends none, and any
                // value other than 0, 1 or 2 leaves the port's current stop bits.
                if ((Conversions.ToDouble(Porta[4]) == 1)) {
                    this.SerialPort1.StopBits = System.IO.Ports.StopBits.One;
                }
                if ((Conversions.ToDouble(Porta[4]) == 2)) {
                    this.SerialPort1.StopBits = System.IO.Ports.StopBits.Two;
                }
                if ((Conversions.ToDouble(Porta[4]) == 0)) {
                    this.SerialPort1.StopBits = System.IO.Ports.StopBits.One;
                }
                try {
                    this.SerialPort1.Open();
                }
                catch (System.Exception ex) {
                    ProjectData.SetProjectError(ex);
                    Interaction.MsgBox("Porta non Accessibile!", MsgBoxStyle.Exclamation, null);
                    ProjectData.EndApp();
                    ProjectData.ClearProjectError();
                }
            }
            // The timer is started even when the port was already open, and that port keeps the
            // settings it had.
            Timer1.Enabled = true;
        }

        private void Timer1_Tick(object sender, System.EventArgs e) {
            // Scontrino.txt needs at least one line, or this index is out of range on the first
            // tick.
            this.SerialPort1.Write(scontrino[contatore]);
            if ((contatore > 0)) {
                Timer1.Interval = Conversions.ToInteger(ImpVel[1]);
            }
            // After the line at Length - 1 is written, the timer stops and the port closes before
            // the application ends.
            if ((contatore >= (scontrino.Length - 1))) {
                Timer1.Stop();
                Timer1.Enabled = false;
                this.SerialPort1.Close();
                ProjectData.EndApp();
            }
            contatore = checked((short)(contatore + 1));
        }
    }
}
