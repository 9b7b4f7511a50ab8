// Stand-in for SQL Server, which cannot be had here. It listens on localhost, speaks TDS to the
// program's SqlClient (Tds.cs) and hands every statement to a SQLite database file after
// rewriting the T-SQL that the program and its schema script use (Dialect.cs). A new database
// file first gets the schema script.
//
// Usage: SqlServerStandIn <database file> <schema script> [port, default 1433]
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    static class Program
    {
        static void Main(string[] args)
        {
            string database = Path.GetFullPath(args[0]);
            int port = args.Length > 2 ? int.Parse(args[2]) : 1433;
            bool isNew = !File.Exists(database);
            string connectionString = new SqliteConnectionStringBuilder { DataSource = database }.ToString();
            if (isNew)
            {
                using (var db = new SqliteConnection(connectionString))
                {
                    db.Open();
                    foreach (StatementResult result in Dialect.ExecuteBatch(db, File.ReadAllText(args[1]), null))
                    {
                        if (result.Error != null)
                        {
                            db.Close();
                            SqliteConnection.ClearAllPools();
                            File.Delete(database);
                            throw new InvalidOperationException("Schema script failed: " + result.Error);
                        }
                    }
                }
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + port + ", database " + database);
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => new TdsConnection(client, connectionString).Run()) { IsBackground = true }.Start();
            }
        }
    }
}
