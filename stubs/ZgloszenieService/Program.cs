// Stand-in for the vendor's report web service WyslijZgloszenie: the console program that runs
// SerwisZgloszen until it is stopped. Arguments: port (8731 if none) and the file the reports
// are appended to (zgloszenia.txt if none).
using System;
using System.Threading;

namespace ZgloszenieService
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8731;
            string plik = args.Length > 1 ? args[1] : "zgloszenia.txt";
            var serwis = new SerwisZgloszen(port, plik);
            serwis.Start();
            Console.WriteLine("WyslijZgloszenie stand-in on http://127.0.0.1:" + port + SerwisZgloszen.Sciezka + ", reports to " + plik);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
