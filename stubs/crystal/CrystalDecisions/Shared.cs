// Plain stand-in for the report engine's shared types, written from the project's calls.
namespace CrystalDecisions.Shared
{
    public interface IParameterField
    {
        string Name { get; }
    }

    public enum PaperOrientation { DefaultPaperOrientation = 0, Portrait = 1, Landscape = 2 }

    public enum ExportFormatType { NoFormat = 0, Excel = 4, PortableDocFormat = 5, CharacterSeparatedValues = 11 }

    public class ExportOptions
    {
    }

    public class RequestContext
    {
    }

    public class ReportPageRequestContext : RequestContext
    {
    }
}

namespace CrystalDecisions.ReportSource
{
    public interface ICachedReport
    {
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        System.TimeSpan CacheTimeOut { get; set; }
        CrystalDecisions.CrystalReports.Engine.ReportDocument CreateReport();
        string GetCustomizedCacheKey(CrystalDecisions.Shared.RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly System.TimeSpan DEFAULT_TIMEOUT = System.TimeSpan.FromMinutes(360);
    }
}
