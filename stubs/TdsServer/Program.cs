// Stand-in for SQL Server: listens for TDS clients (Mono's System.Data.SqlClient) and runs their SQL
// on MariaDB. It holds no data of its own.
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace TdsServer
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            // --port N and --mariadb "Server=...;Port=..." or the environment variables TDS_PORT and TDS_MARIADB.
            int port = int.Parse(Arg(args, "--port") ?? Environment.GetEnvironmentVariable("TDS_PORT") ?? "1433");
            string mariadb = Arg(args, "--mariadb") ?? Environment.GetEnvironmentVariable("TDS_MARIADB") ?? "Server=127.0.0.1;Port=3306";
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine($"TdsServer listening on 127.0.0.1:{port}, MariaDB at {mariadb}");
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => new TdsSession(client, mariadb).Run()) { IsBackground = true }.Start();
            }
        }

        private static string Arg(string[] args, string name)
        {
            int i = Array.IndexOf(args, name);
            return i >= 0 && i + 1 < args.Length ? args[i + 1] : null;
        }
    }
}
