// Stand-in for the Windows Script Runtime's COM object "Scripting.FileSystemObject", which Mono
// has no COM for: Interaction.CreateObject("Scripting.FileSystemObject") finds this class by its
// ProgId among the assemblies beside the program. Only the members that the code calls.
using System.IO;
using System.Runtime.InteropServices;

namespace Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        public bool FileExists(string FileSpec) => File.Exists(FileSpec);

        public void DeleteFile(string FileSpec) => File.Delete(FileSpec);
    }
}
