// Stand-in for Microsoft SQL Server, started from the command line:
//   SqlServer.exe [--port 1433] --data <folder> --user <login> --password <password> [--run <database>=<file.sql>]...
// Listens on 127.0.0.1 until stopped; each database is <folder>/<name>.db (SQLite).
// --run executes a T-SQL file (batches split on GO) in a database once the server is up, through
// SqlClient like any other client: e.g. the POS schema (PosSchema.sql) and the rows of a try.
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.IO;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServer
{
    static class Program
    {
        static int Main(string[] args)
        {
            string data = "data", user = "sa", password = null;
            int port = 1433;
            var scripts = new List<string>();
            for (int i = 0; i + 1 < args.Length; i += 2)
                switch (args[i])
                {
                    case "--port": port = int.Parse(args[i + 1]); break;
                    case "--data": data = args[i + 1]; break;
                    case "--user": user = args[i + 1]; break;
                    case "--password": password = args[i + 1]; break;
                    case "--run": scripts.Add(args[i + 1]); break;
                }
            if (password == null)
            {
                Console.Error.WriteLine("usage: SqlServer.exe [--port 1433] --data <folder> --user <login> --password <password> [--run <database>=<file.sql>]...");
                return 2;
            }
            var server = new TdsServer(data, user, password);
            server.Start(port);
            Console.WriteLine("SQL Server stand-in on 127.0.0.1," + server.Port + ", data in " + data);
            foreach (var run in scripts)
            {
                int eq = run.IndexOf('=');
                using (var con = new SqlConnection(server.ConnectionString(run.Substring(0, eq))))
                {
                    con.Open();
                    foreach (var batch in Regex.Split(File.ReadAllText(run.Substring(eq + 1)), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                        if (batch.Trim().Length > 0)
                            using (var cmd = new SqlCommand(batch, con)) cmd.ExecuteNonQuery();
                }
                Console.WriteLine("ran " + run);
            }
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
