// Stand-in for CrystalDecisions.Shared (Crystal Reports runtime): the types that the report
// classes name (ExportOptions for their toolbox bitmap, RequestContext for the cache key).
namespace CrystalDecisions.Shared
{
    public class ExportOptions
    {
    }

    public class RequestContext
    {
    }
}
