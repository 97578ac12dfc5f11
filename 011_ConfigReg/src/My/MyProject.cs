using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.Devices;

namespace ConfigReg.My
{
    // The start and the My objects that Form1 uses (Application.Info, Computer.Ports).
    internal static class MyProject
    {
        internal static readonly ApplicationBase Application = new ApplicationBase();
        internal static readonly MyComputer Computer = new MyComputer();

        [STAThread]
        internal static void Main()
        {
            System.Windows.Forms.Application.EnableVisualStyles();
            System.Windows.Forms.Application.Run(new Form1());
        }
    }

    internal class MyComputer : Computer
    {
        internal new readonly MyPorts Ports = new MyPorts();
    }

    // Mono names the machine's ports /dev/ttyS0..., which carry no COM number, and opens a port
    // named "COM1" as the file COM1 of the working folder: the ports reachable as "COM" & number
    // are the COM* entries there (the serial-port stand-in's link).
    internal class MyPorts
    {
        internal ReadOnlyCollection<string> SerialPortNames =>
            Directory.GetFiles(Environment.CurrentDirectory, "COM*").Select(Path.GetFileName).OrderBy(n => n).ToList().AsReadOnly();
    }
}
