// Stand-in for Microsoft SQL Server: listens on 127.0.0.1 and serves each TDS connection from a PostgreSQL
// connection. Usage: SqlServer <port> [<PostgreSQL connection string>] (else env SQLSERVER_POSTGRES).
// SQLSERVER_TRACE=1 logs every statement; failed statements are always logged to stderr.
using System.Net;
using System.Net.Sockets;
using System.Text;
using Npgsql;

namespace SqlServerStandIn;

static class Program
{
    static void Main(string[] args)
    {
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
        int port = args.Length > 0 ? int.Parse(args[0]) : 1433;
        string postgres = args.Length > 1 ? args[1] : Environment.GetEnvironmentVariable("SQLSERVER_POSTGRES")
            ?? "Host=127.0.0.1;Port=55432;Username=postgres;Database=velveria";
        // SQL Server's us_english reads dates month first.
        var builder = new NpgsqlConnectionStringBuilder(postgres) { Options = "-c DateStyle=ISO,MDY", IncludeErrorDetail = true };
        using var source = NpgsqlDataSource.Create(builder.ConnectionString);
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.Error.WriteLine($"SQL Server stand-in on 127.0.0.1:{port}, database {builder.Database} on {builder.Host}:{builder.Port}");
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => new Session(client, source).Run()) { IsBackground = true }.Start();
        }
    }
}
