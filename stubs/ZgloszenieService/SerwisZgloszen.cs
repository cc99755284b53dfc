// Stand-in for the vendor's report web service WyslijZgloszenie (SOAP 1.1, namespace
// http://www.allemex.pl/), written from 003's client proxy pl/allemex/zgloszenie/WyslijZgloszenie.cs.
// It listens on 127.0.0.1 at the given port, answers the WyslijProblem call at
// /WyslijZgloszenie.asmx and appends the six fields of each report to a file; any other request
// gets a SOAP fault.
using System;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml;

namespace ZgloszenieService
{
    /// <summary>
    /// Start opens the listener and runs Nasluchuj on one background thread, which takes requests
    /// one at a time, hands each to Obsluz and writes any exception to standard error. Stop must
    /// follow Start, since it joins the thread Start creates; closing the listener makes GetContext
    /// throw, which ends that loop. Obsluz checks the method and path, then SOAPAction, then the
    /// XML body. A field missing from the call is written as an empty value, and each file append
    /// is done under a lock.
    /// </summary>
    public class SerwisZgloszen
    {
        public const string Sciezka = "/WyslijZgloszenie.asmx";
        private const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
        private const string UslugaNs = "http://www.allemex.pl/";
        private const string Akcja = UslugaNs + "WyslijProblem";
        private static readonly string[] Pola = { "Aplikacja", "Klasa", "Blad", "OpisBledu", "EmailKlienta", "KomentarzKlienta" };

        private readonly HttpListener listener = new HttpListener();
        private readonly object blokadaPliku = new object();
        private readonly string plikZgloszen;
        private Thread watek;

        public SerwisZgloszen(int port, string plikZgloszen)
        {
            this.plikZgloszen = plikZgloszen;
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
        }

        public void Start()
        {
            listener.Start();
            watek = new Thread(Nasluchuj) { IsBackground = true };
            watek.Start();
        }

        public void Stop()
        {
            listener.Close();
            watek.Join();
        }

        private void Nasluchuj()
        {
            while (true)
            {
                HttpListenerContext kontekst;
                try
                {
                    kontekst = listener.GetContext();
                }
                catch (Exception)
                {
                    return; // the listener was stopped
                }
                try
                {
                    Obsluz(kontekst);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(ex);
                }
            }
        }

        private void Obsluz(HttpListenerContext kontekst)
        {
            var zadanie = kontekst.Request;
            string tresc;
            using (var czytnik = new StreamReader(zadanie.InputStream, zadanie.ContentEncoding ?? Encoding.UTF8))
                tresc = czytnik.ReadToEnd();

            string akcja = (zadanie.Headers["SOAPAction"] ?? "").Trim('"');
            if (zadanie.HttpMethod != "POST" || zadanie.Url.AbsolutePath != Sciezka)
            {
                Odpowiedz(kontekst, 500, Blad("Unknown request " + zadanie.HttpMethod + " " + zadanie.Url.AbsolutePath + "."));
                return;
            }
            if (akcja != Akcja)
            {
                Odpowiedz(kontekst, 500, Blad("Unknown SOAP action '" + akcja + "'."));
                return;
            }

            XmlElement wywolanie = null;
            try
            {
                var dokument = new XmlDocument();
                dokument.LoadXml(tresc);
                var ns = new XmlNamespaceManager(dokument.NameTable);
                ns.AddNamespace("soap", SoapNs);
                ns.AddNamespace("a", UslugaNs);
                wywolanie = dokument.SelectSingleNode("/soap:Envelope/soap:Body/a:WyslijProblem", ns) as XmlElement;
            }
            catch (XmlException)
            {
            }
            if (wywolanie == null)
            {
                Odpowiedz(kontekst, 500, Blad("The body holds no WyslijProblem call."));
                return;
            }

            var zapis = new StringBuilder();
            zapis.AppendLine("--- " + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"));
            foreach (string pole in Pola)
            {
                var wezel = wywolanie[pole, UslugaNs];
                zapis.AppendLine(pole + ": " + (wezel == null ? "" : wezel.InnerText));
            }
            lock (blokadaPliku)
                File.AppendAllText(plikZgloszen, zapis.ToString(), new UTF8Encoding(false));

            Odpowiedz(kontekst, 200, Koperta("<WyslijProblemResponse xmlns=\"" + UslugaNs + "\" />"));
        }

        private static string Blad(string komunikat)
        {
            return Koperta("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>"
                + System.Security.SecurityElement.Escape(komunikat) + "</faultstring></soap:Fault>");
        }

        private static string Koperta(string tresc)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + SoapNs
                + "\"><soap:Body>" + tresc + "</soap:Body></soap:Envelope>";
        }

        private static void Odpowiedz(HttpListenerContext kontekst, int kod, string xml)
        {
            byte[] bajty = Encoding.UTF8.GetBytes(xml);
            kontekst.Response.StatusCode = kod;
            kontekst.Response.ContentType = "text/xml; charset=utf-8";
            kontekst.Response.ContentLength64 = bajty.Length;
            kontekst.Response.OutputStream.Write(bajty, 0, bajty.Length);
            kontekst.Response.Close();
        }
    }
}
