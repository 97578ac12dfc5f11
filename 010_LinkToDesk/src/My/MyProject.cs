namespace LinkToDesk.My
{
    // My.Application, as Module1 uses it (Info.DirectoryPath).
    internal static class MyProject
    {
        internal static readonly MyApplication Application = new MyApplication();
    }
}
