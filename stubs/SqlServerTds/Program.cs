// Stands in for SQL Server on the network: listens on 127.0.0.1 and serves each client a TDS session
// on the SQLite files of a data folder (the SqlServer stand-in's databases).
// Usage: SqlServerTds.exe <port> <data folder>
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace SqlServerTds
{
    public static class Program
    {
        static void Main(string[] args)
        {
            var listener = Listen(int.Parse(args[0]), args[1]);
            Console.WriteLine("Listening on " + listener.LocalEndpoint + " for the databases in " + SqlServer.SqlServerFactory.DataFolder);
            Thread.Sleep(Timeout.Infinite);
        }

        /// <summary>Starts accepting clients on the port (0 picks a free one) for the databases of the folder.</summary>
        public static TcpListener Listen(int port, string dataFolder)
        {
            SqlServer.SqlServerFactory.DataFolder = Path.GetFullPath(dataFolder);
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            new Thread(() =>
            {
                try
                {
                    while (true)
                    {
                        var client = listener.AcceptTcpClient();
                        new Thread(() => new TdsSession(client).Run()) { IsBackground = true }.Start();
                    }
                }
                catch (SocketException)
                {
                    // The listener was stopped.
                }
            }) { IsBackground = true }.Start();
            return listener;
        }
    }
}
