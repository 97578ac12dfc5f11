/*
 * Creates or replaces a desktop shortcut named Talnevel.lnk. It finds the current user's desktop
 * folder, removes any existing link there through a late-bound Scripting.FileSystemObject, and
 * then builds a new shortcut with the Windows Script Host shell.
 */
using System;
using IWshRuntimeLibrary;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace LinkToDesk
{
    static class Module1
    {
        [STAThread]
        public static void Main()
        {
            string desktopFolder = null;
            object fso = null;
            IWshRuntimeLibrary.WshShellClass shell = default(IWshRuntimeLibrary.WshShellClass);
            desktopFolder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
            fso = Interaction.CreateObject("Scripting.FileSystemObject", "");
            shell = new WshShellClass();

            // Any existing link is deleted first, so the saved shortcut holds only the target set
            // below.
            if (Conversions.ToBoolean(NewLateBinding.LateGet(fso, null, "FileExists", new object[] {
            desktopFolder + "\\Talnevel.lnk" }, null, null, null)))
            {
                NewLateBinding.LateCall(fso, null, "DeleteFile", new object[] { desktopFolder + "\\Talnevel.lnk" }, null, null, null, true);
            }
            IWshRuntimeLibrary.IWshShortcut myShortcut = (IWshRuntimeLibrary.IWshShortcut)shell.CreateShortcut(desktopFolder + "\\Talnevel.lnk");
            // The target is resolved from the running executable's folder, so the companion
            // Talnevel.exe must sit beside this tool.
            myShortcut.TargetPath = My.MyProject.Application.Info.DirectoryPath + "\\Talnevel.exe";
            // The .lnk file is written to disk only by this call.
            myShortcut.Save();
        }
    }
}
