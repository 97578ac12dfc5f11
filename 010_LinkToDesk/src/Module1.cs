using System;
using System.Runtime.CompilerServices;
using IWshRuntimeLibrary;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace LinkToDesk
{
    static class Module1
    {
        /// <summary>
        /// The Windows Script Host COM objects used below expect a single-threaded apartment.
        /// </summary>
        [STAThread]
        public static void Main()
        {
            string desktopFolder = null;
            object fso = null;
            IWshRuntimeLibrary.WshShellClass shell = default(IWshRuntimeLibrary.WshShellClass);
            desktopFolder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
            fso = RuntimeHelpers.GetObjectValue(Interaction.CreateObject("Scripting.FileSystemObject", ""));
            shell = new WshShellClass();
            object fso_ObjectValue = RuntimeHelpers.GetObjectValue(fso);

            // An existing shortcut of this name is removed first so the one saved below replaces
            // it entirely, rather than keeping any properties the old one had.
            if (Conversions.ToBoolean(NewLateBinding.LateGet(fso_ObjectValue, null, "FileExists", new object[] {
            desktopFolder + "\\Talnevel.lnk" }, null, null, null)))
            {
                object fso_ObjectValue1 = RuntimeHelpers.GetObjectValue(fso);
                NewLateBinding.LateCall(fso_ObjectValue1, null, "DeleteFile", new object[] { desktopFolder + "\\Talnevel.lnk" }, null, null, null, true);
            }
            IWshRuntimeLibrary.IWshShortcut myShortcut = (IWshRuntimeLibrary.IWshShortcut)shell.CreateShortcut(desktopFolder + "\\Talnevel.lnk");
            // The target is resolved from the running executable's folder, so the companion
            // Talnevel.exe must sit beside this tool.
            myShortcut.TargetPath = My.MyProject.Application.Info.DirectoryPath + "\\Talnevel.exe";
            myShortcut.Save();
        }
    }
}
