// Stand-in for the Northwind WCF data service (NorthwindService.svc at http://localhost:1443/),
// which can't be had here: an HttpListener that hands the Atom payloads, entity-reference links
// and $batch requests to Microsoft.Data.OData and keeps the entities in the Northwind SQLite
// database (Model.cs). It serves what the data-service client sends: feeds with $filter and $top,
// key lookups, navigations and $links, POST (with inline links), MERGE/PUT, DELETE, $batch and
// the GetOrderDetails service operation.
// Start: mono NorthwindDataService.exe [database file, default northwind.db beside the exe] [port, default 1443]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using Microsoft.Data.OData;

namespace NorthwindDataService
{
    static class Program
    {
        static void Main(string[] args)
        {
            var database = args.Length > 0 ? args[0] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.db");
            var port = args.Length > 1 ? int.Parse(args[1]) : 1443;
            var service = new Service(new Store(database));
            var listener = new HttpListener();
            // Mono's listener refuses "Host: 127.0.0.1" on a localhost prefix, so both are registered.
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("Northwind data service listening on http://localhost:{0}/NorthwindService.svc", port);
            while (true)
            {
                var context = listener.GetContext();
                try
                {
                    var response = new ResponseMessage();
                    service.Handle(new RequestMessage(context.Request), response, null, null);
                    response.CopyTo(context.Response);
                    Console.WriteLine("{0} {1} -> {2}", context.Request.HttpMethod, context.Request.Url, response.StatusCode);
                }
                catch (Exception e)
                {
                    Console.Error.WriteLine(e);
                    context.Response.StatusCode = 500;
                }
                finally
                {
                    context.Response.Close();
                }
            }
        }
    }

    /// <summary>An HTTP request as ODataLib reads it.</summary>
    class RequestMessage : IODataRequestMessage
    {
        readonly HttpListenerRequest request;

        public RequestMessage(HttpListenerRequest request)
        {
            this.request = request;
            Method = request.HttpMethod;
            Url = request.Url;
        }

        public IEnumerable<KeyValuePair<string, string>> Headers
        {
            get { return request.Headers.AllKeys.Select(k => new KeyValuePair<string, string>(k, request.Headers[k])); }
        }

        public string Method { get; set; }
        public Uri Url { get; set; }
        public string GetHeader(string headerName) { return request.Headers[headerName]; }
        public Stream GetStream() { return request.InputStream; }
        public void SetHeader(string headerName, string headerValue) { throw new NotSupportedException(); }
    }

    /// <summary>An HTTP response that ODataLib writes, sent once it is complete.</summary>
    class ResponseMessage : IODataResponseMessage
    {
        readonly Dictionary<string, string> headers = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        readonly MemoryStream body = new MemoryStream();

        public ResponseMessage() { StatusCode = 200; }

        public IEnumerable<KeyValuePair<string, string>> Headers { get { return headers; } }
        public int StatusCode { get; set; }
        public string GetHeader(string headerName) { string value; return headers.TryGetValue(headerName, out value) ? value : null; }
        public Stream GetStream() { return body; }
        public void SetHeader(string headerName, string headerValue) { headers[headerName] = headerValue; }

        public void CopyTo(HttpListenerResponse response)
        {
            response.StatusCode = StatusCode;
            foreach (var header in headers)
                if (header.Key.Equals("Content-Type", StringComparison.OrdinalIgnoreCase)) response.ContentType = header.Value;
                else response.AddHeader(header.Key, header.Value);
            var bytes = body.ToArray();
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
        }
    }
}
