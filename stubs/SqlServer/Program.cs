// Stand-in for Microsoft SQL Server, started from the command line:
//   SqlServer.exe [--port 1433] --data <folder> --user <login> --password <password>
// Listens on 127.0.0.1 until stopped; each database is <folder>/<name>.db (SQLite).
using System;
using System.Threading;

namespace SqlServer
{
    static class Program
    {
        static int Main(string[] args)
        {
            string data = "data", user = "sa", password = null;
            int port = 1433;
            for (int i = 0; i + 1 < args.Length; i += 2)
                switch (args[i])
                {
                    case "--port": port = int.Parse(args[i + 1]); break;
                    case "--data": data = args[i + 1]; break;
                    case "--user": user = args[i + 1]; break;
                    case "--password": password = args[i + 1]; break;
                }
            if (password == null)
            {
                Console.Error.WriteLine("usage: SqlServer.exe [--port 1433] --data <folder> --user <login> --password <password>");
                return 2;
            }
            var server = new TdsServer(data, user, password);
            server.Start(port);
            Console.WriteLine("SQL Server stand-in on 127.0.0.1," + server.Port + ", data in " + data);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
