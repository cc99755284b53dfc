// Stand-in for the PellaNo mall's sales service (POSService.svc), written from part 002's callers
// (SubmitSalesPellaNoM2RESTful, ucMallPellaNoFormat): an HttpListener on 127.0.0.1 that answers
//   PUT <base>/SendReceipts                 a JSON list of receipts: each is kept under the day of its
//                                           ReceiptDateAndTime ("\/Date(ms+hhmm)\/"), replacing one
//                                           with the same ReceiptNo
//   GET <base>/GetReceipts/yyyyMMdd/yyyyMMdd the receipts kept for those days, as JSON, their
//                                           ReceiptDateAndTime written yyyy-MM-ddTHH:mm:ss
// Every request must carry "Authorization: Basic <the key the service was started with>", else 401.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace PellaNoService
{
    public class ReceiptService : IDisposable
    {
        private readonly HttpListener listener = new HttpListener();
        private readonly string key;
        // day (yyyyMMdd) -> receipt number -> receipt
        private readonly SortedDictionary<string, SortedDictionary<string, JObject>> days = new SortedDictionary<string, SortedDictionary<string, JObject>>();
        private Thread thread;

        /// <summary>Port 0 takes a free port.</summary>
        public ReceiptService(int port, string key)
        {
            if (port == 0)
            {
                var probe = new TcpListener(IPAddress.Loopback, 0);
                probe.Start();
                port = ((IPEndPoint)probe.LocalEndpoint).Port;
                probe.Stop();
            }
            Port = port;
            this.key = key;
        }

        public int Port { get; }

        /// <summary>The service's base address, as the program's PellaNoServiceUrl setting takes it.</summary>
        public string Url => "http://127.0.0.1:" + Port + "/POS/POSService.svc/";

        public void Start()
        {
            listener.Prefixes.Add("http://127.0.0.1:" + Port + "/");
            listener.Start();
            thread = new Thread(Serve) { IsBackground = true };
            thread.Start();
        }

        private void Serve()
        {
            while (listener.IsListening)
            {
                HttpListenerContext context;
                try { context = listener.GetContext(); }
                catch (Exception) { return; }
                try { Answer(context); }
                catch (Exception ex) { Reply(context.Response, 400, ex.Message); }
            }
        }

        private void Answer(HttpListenerContext context)
        {
            var request = context.Request;
            if (request.Headers["Authorization"] != "Basic " + key)
            {
                context.Response.AddHeader("WWW-Authenticate", "Basic realm=\"POSService\"");
                Reply(context.Response, 401, "Unauthorized");
                return;
            }
            var segments = request.Url.AbsolutePath.Trim('/').Split('/');
            int op = Array.FindLastIndex(segments, s => s == "SendReceipts" || s == "GetReceipts");
            if (op < 0) { Reply(context.Response, 404, "Not found"); return; }
            if (segments[op] == "SendReceipts" && request.HttpMethod == "PUT" && op == segments.Length - 1)
            {
                string body;
                using (var reader = new StreamReader(request.InputStream, Encoding.UTF8)) body = reader.ReadToEnd();
                var receipts = JsonConvert.DeserializeObject<JArray>(body, new JsonSerializerSettings { DateParseHandling = DateParseHandling.None, FloatParseHandling = FloatParseHandling.Decimal });
                lock (days)
                    foreach (JObject receipt in receipts)
                    {
                        DateTime when = ReceiptTime((string)receipt["ReceiptDateAndTime"]);
                        receipt["ReceiptDateAndTime"] = when.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
                        string day = when.ToString("yyyyMMdd", CultureInfo.InvariantCulture);
                        if (!days.ContainsKey(day)) days[day] = new SortedDictionary<string, JObject>();
                        days[day][(string)receipt["ReceiptNo"]] = receipt;
                    }
                Reply(context.Response, 200, JsonConvert.SerializeObject(receipts.Count));
            }
            else if (segments[op] == "GetReceipts" && request.HttpMethod == "GET" && op == segments.Length - 3)
            {
                string from = segments[op + 1], to = segments[op + 2];
                JArray found;
                lock (days)
                    found = new JArray(days.Where(d => string.CompareOrdinal(d.Key, from) >= 0 && string.CompareOrdinal(d.Key, to) <= 0)
                                           .SelectMany(d => d.Value.Values));
                Reply(context.Response, 200, found.ToString(Formatting.None));
            }
            else Reply(context.Response, 405, "Method not allowed");
        }

        /// <summary>The receipt's own clock time from "/Date(ms)/" or "/Date(ms+hhmm)/" (ms since 1970 UTC).</summary>
        private static DateTime ReceiptTime(string text)
        {
            var m = Regex.Match(text ?? "", @"^/Date\((-?\d+)(?:([+-])(\d\d)(\d\d))?\)/$");
            if (!m.Success) throw new FormatException("ReceiptDateAndTime is not a /Date(...)/ value: " + text);
            var when = new DateTime(1970, 1, 1).AddMilliseconds(long.Parse(m.Groups[1].Value));
            if (m.Groups[2].Success)
                when = when.Add(TimeSpan.FromMinutes((m.Groups[2].Value == "-" ? -1 : 1) * (int.Parse(m.Groups[3].Value) * 60 + int.Parse(m.Groups[4].Value))));
            return when;
        }

        private static void Reply(HttpListenerResponse response, int status, string body)
        {
            var bytes = Encoding.UTF8.GetBytes(body);
            response.StatusCode = status;
            response.ContentType = "application/json; charset=utf-8";
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.Close();
        }

        public void Dispose()
        {
            if (listener.IsListening) listener.Stop();
            listener.Close();
        }
    }
}
