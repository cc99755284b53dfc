// Stand-in for the PellaNo mall's sales service: the console program that runs ReceiptService until
// it is stopped. Arguments: port and authentication key, e.g. PellaNoService.exe 8732 S2V5MTIz
using System;
using System.Threading;

namespace PellaNoService
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            if (args.Length < 2)
            {
                Console.Error.WriteLine("usage: PellaNoService.exe <port> <authentication key>");
                return 2;
            }
            var service = new ReceiptService(int.Parse(args[0]), args[1]);
            service.Start();
            Console.WriteLine("PellaNo sales service stand-in on " + service.Url);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
