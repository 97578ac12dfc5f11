// Stand-in for the Windows Script Host object model (COM, IWshRuntimeLibrary), which Mono has no
// COM for. Only the members that the code calls: WshShellClass.CreateShortcut and the shortcut's
// TargetPath and Save. Save writes a real shell link file (the public MS-SHLLINK format: header
// and a LinkInfo holding the target as a local path).
using System;
using System.IO;
using System.Text;

namespace IWshRuntimeLibrary
{
    public interface IWshShortcut
    {
        string TargetPath { get; set; }
        void Save();
    }

    public class WshShellClass
    {
        public object CreateShortcut(string PathLink) => new WshShortcut(PathLink);
    }

    internal class WshShortcut : IWshShortcut
    {
        private readonly string _path;

        internal WshShortcut(string path) { _path = path; }

        public string TargetPath { get; set; } = "";

        public void Save()
        {
            byte[] target = Encoding.Default.GetBytes(TargetPath + "\0");
            const int infoHeader = 0x1C, volumeId = 0x11;
            int infoSize = infoHeader + volumeId + target.Length + 1;
            using (var w = new BinaryWriter(File.Create(_path)))
            {
                w.Write(0x4C);                                                  // HeaderSize
                w.Write(new Guid("00021401-0000-0000-C000-000000000046").ToByteArray()); // LinkCLSID
                w.Write(0x02);                                                  // LinkFlags: HasLinkInfo
                w.Write(0x20);                                                  // FileAttributes: archive
                w.Write(new byte[3 * 8 + 4 + 4]);                               // times, FileSize, IconIndex
                w.Write(1);                                                     // ShowCommand: normal
                w.Write(new byte[2 + 2 + 4 + 4]);                               // HotKey, reserved
                w.Write(infoSize);                                              // LinkInfo
                w.Write(infoHeader);
                w.Write(1);                                                     // VolumeIDAndLocalBasePath
                w.Write(infoHeader);                                            // VolumeIDOffset
                w.Write(infoHeader + volumeId);                                 // LocalBasePathOffset
                w.Write(0);                                                     // CommonNetworkRelativeLinkOffset
                w.Write(infoHeader + volumeId + target.Length);                 // CommonPathSuffixOffset
                w.Write(volumeId);                                              // VolumeID: size,
                w.Write(3);                                                     // fixed drive,
                w.Write(0);                                                     // serial number,
                w.Write(0x10);                                                  // label offset,
                w.Write((byte)0);                                               // empty label
                w.Write(target);                                                // LocalBasePath
                w.Write((byte)0);                                               // CommonPathSuffix
                w.Write(0);                                                     // TerminalBlock
            }
        }
    }
}
