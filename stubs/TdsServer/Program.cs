// Stand-in for SQL Server (stubs/TdsServer): listens on 127.0.0.1 and speaks as much TDS 7.4 as
// Mono's System.Data.SqlClient uses (see TdsSession.cs); the statements run on a Northwind SQLite file.
// Usage: mono TdsServer.exe [port (default 14330, 0 = any free port)] [database file (default northwind.db beside the exe)]
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace TdsServer
{
    static class Program
    {
        static int Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 14330;
            string database = args.Length > 1 ? Path.GetFullPath(args[1])
                : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.db");
            if (!File.Exists(database))
            {
                Console.Error.WriteLine("TdsServer: database file not found: " + database);
                return 1;
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("TdsServer listening on 127.0.0.1:{0}, database {1}",
                ((IPEndPoint)listener.LocalEndpoint).Port, database);
            Console.Out.Flush();
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                var thread = new Thread(() => Serve(client, database)) { IsBackground = true };
                thread.Start();
            }
        }

        static void Serve(TcpClient client, string database)
        {
            try
            {
                using (client)
                using (var runner = new SqlRunner(database))
                    new TdsSession(client.GetStream(), runner).Run();
            }
            catch (Exception e)
            {
                Console.Error.WriteLine("TdsServer: connection ended: " + e.Message);
            }
        }
    }
}
