// Stand-in for the marketplace order-report web service: reports are the files <report_id>.txt in the folder amazon_mws/<merchant> beside the program.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using MarketplaceWebService.Model;

namespace MarketplaceWebService
{
    public interface MarketplaceWebService
    {
        GetReportListResponse GetReportList(GetReportListRequest request);
        GetReportListByNextTokenResponse GetReportListByNextToken(GetReportListByNextTokenRequest request);
        GetReportResponse GetReport(GetReportRequest request);
        UpdateReportAcknowledgementsResponse UpdateReportAcknowledgements(UpdateReportAcknowledgementsRequest request);
    }

    public class MarketplaceWebServiceConfig
    {
        public string ServiceURL { get; set; }
        public void SetUserAgentHeader(string applicationName, string applicationVersion, string programmingLanguage) { }
    }

    public class MarketplaceWebServiceException : Exception
    {
        public MarketplaceWebServiceException(string errorCode, string message) : base(message) { ErrorCode = errorCode; }
        public string ErrorCode { get; }
    }

    public class MarketplaceWebServiceClient : MarketplaceWebService
    {
        public MarketplaceWebServiceClient(string accessKeyId, string secretAccessKey, MarketplaceWebServiceConfig config) { }

        static string Folder(string merchant)
        {
            string dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "amazon_mws", merchant ?? "");
            if (!Directory.Exists(dir)) throw new MarketplaceWebServiceException("InvalidParameterValue", "no such merchant: " + merchant);
            return dir;
        }

        static HashSet<string> Acknowledged(string dir)
        {
            string f = Path.Combine(dir, "acknowledged");
            return new HashSet<string>(File.Exists(f) ? File.ReadAllLines(f) : new string[0]);
        }

        public GetReportListResponse GetReportList(GetReportListRequest request)
        {
            string dir = Folder(request.Merchant);
            var ack = Acknowledged(dir);
            var result = new GetReportListResult { HasNext = false };
            foreach (string f in Directory.GetFiles(dir, "*.txt").OrderBy(File.GetLastWriteTime))
            {
                string id = Path.GetFileNameWithoutExtension(f);
                bool acknowledged = ack.Contains(id);
                if (request.Acknowledged.HasValue && request.Acknowledged.Value != acknowledged) continue;
                DateTime available = File.GetLastWriteTime(f);
                if (request.AvailableFromDate.HasValue && available < request.AvailableFromDate.Value) continue;
                if (request.AvailableToDate.HasValue && available > request.AvailableToDate.Value) continue;
                if (request.MaxCount.HasValue && result.ReportInfo.Count >= request.MaxCount.Value) break;
                result.ReportInfo.Add(new ReportInfo { ReportId = id, AvailableDate = available, Acknowledged = acknowledged });
            }
            return new GetReportListResponse { GetReportListResult = result };
        }

        public GetReportListByNextTokenResponse GetReportListByNextToken(GetReportListByNextTokenRequest request)
        {
            return new GetReportListByNextTokenResponse { GetReportListByNextTokenResult = new GetReportListByNextTokenResult { HasNext = false } };
        }

        public GetReportResponse GetReport(GetReportRequest request)
        {
            string f = Path.Combine(Folder(request.Merchant), request.ReportId + ".txt");
            if (!File.Exists(f)) throw new MarketplaceWebServiceException("InvalidParameterValue", "no such report: " + request.ReportId);
            using (var s = File.OpenRead(f)) s.CopyTo(request.Report);
            request.Report.Flush();
            return new GetReportResponse { GetReportResult = new GetReportResult() };
        }

        public UpdateReportAcknowledgementsResponse UpdateReportAcknowledgements(UpdateReportAcknowledgementsRequest request)
        {
            string dir = Folder(request.Merchant);
            var ack = Acknowledged(dir);
            foreach (string id in request.ReportIdList.Id)
            {
                if (request.Acknowledged ?? true) ack.Add(id); else ack.Remove(id);
            }
            File.WriteAllLines(Path.Combine(dir, "acknowledged"), ack);
            return new UpdateReportAcknowledgementsResponse { UpdateReportAcknowledgementsResult = new UpdateReportAcknowledgementsResult() };
        }
    }
}

namespace MarketplaceWebService.Model
{
    public class TypeList
    {
        public List<string> Type { get; } = new List<string>();
        public TypeList WithType(params string[] types) { Type.AddRange(types); return this; }
    }

    public class IdList
    {
        public List<string> Id { get; } = new List<string>();
        public IdList WithId(params string[] ids) { Id.AddRange(ids); return this; }
    }

    public class ReportInfo
    {
        public string ReportId { get; set; }
        public DateTime AvailableDate { get; set; }
        public bool Acknowledged { get; set; }
        public bool IsSetReportId() => ReportId != null;
        public bool IsSetAvailableDate() => true;
        public bool IsSetAcknowledged() => true;
    }

    public class GetReportListRequest
    {
        public string Merchant { get; set; }
        public bool? Acknowledged { get; set; }
        public decimal? MaxCount { get; set; }
        public DateTime? AvailableFromDate { get; set; }
        public DateTime? AvailableToDate { get; set; }
        public TypeList ReportTypeList { get; set; }
        public GetReportListRequest WithReportTypeList(TypeList list) { ReportTypeList = list; return this; }
    }

    public class GetReportListByNextTokenRequest
    {
        public string Merchant { get; set; }
        public string NextToken { get; set; }
    }

    public class GetReportRequest
    {
        public string Merchant { get; set; }
        public string ReportId { get; set; }
        public Stream Report { get; set; }
    }

    public class UpdateReportAcknowledgementsRequest
    {
        public string Merchant { get; set; }
        public bool? Acknowledged { get; set; }
        public IdList ReportIdList { get; set; }
        public UpdateReportAcknowledgementsRequest WithReportIdList(IdList list) { ReportIdList = list; return this; }
    }

    public class GetReportListResult
    {
        public string NextToken { get; set; }
        public bool HasNext { get; set; }
        public List<ReportInfo> ReportInfo { get; set; } = new List<ReportInfo>();
        public bool IsSetNextToken() => NextToken != null;
        public bool IsSetHasNext() => true;
    }

    public class GetReportListByNextTokenResult : GetReportListResult { }
    public class GetReportResult { }
    public class UpdateReportAcknowledgementsResult { }

    public class GetReportListResponse
    {
        public GetReportListResult GetReportListResult { get; set; }
        public bool IsSetGetReportListResult() => GetReportListResult != null;
    }

    public class GetReportListByNextTokenResponse
    {
        public GetReportListByNextTokenResult GetReportListByNextTokenResult { get; set; }
        public bool IsSetGetReportListByNextTokenResult() => GetReportListByNextTokenResult != null;
    }

    public class GetReportResponse
    {
        public GetReportResult GetReportResult { get; set; }
        public bool IsSetGetReportResult() => GetReportResult != null;
    }

    public class UpdateReportAcknowledgementsResponse
    {
        public UpdateReportAcknowledgementsResult UpdateReportAcknowledgementsResult { get; set; }
        public bool IsSetUpdateReportAcknowledgementsResult() => UpdateReportAcknowledgementsResult != null;
    }
}
