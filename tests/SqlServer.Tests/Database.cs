/*
 * Prepares the database that the SQL Server tests share. It connects on SQLSERVER_PORT, starts the
 * server with run-db.sh only when nothing answers there, and recreates the sqlserver_tests schema
 * with two tables and four functions. The constructor also overrides the VelveRiaConn connection
 * string for code that reads App.config. DatabaseCollection makes xUnit build one Database for
 * every test in the database collection. Dispose drops the schema, clears the pools and stops the
 * server only if this instance started it.
 */
using System;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>
    /// The SQL Server stand-in in front of PostgreSQL, as stubs/SqlServer/run-db.sh starts them (it is started here
    /// when nothing listens on SQLSERVER_PORT), with the schema sqlserver_tests that the tests use.
    /// </summary>
    public sealed class Database : IDisposable
    {
        /// <summary>
        /// The script drops and recreates everything, so a schema left from an earlier run does not
        /// break setup. Both parameters of item_search default to null, letting callers omit either
        /// filter, and item_update returns its count of updated rows as an out parameter.
        /// </summary>
        const string Schema = @"
drop schema if exists sqlserver_tests cascade;
create schema sqlserver_tests;
create table sqlserver_tests.item(code varchar(20) primary key, name varchar(50), active boolean, price numeric(10,2),
  photo bytea, added timestamp, pkid uuid);
create table sqlserver_tests.sale(id int primary key, code varchar(20) references sqlserver_tests.item(code));
create function sqlserver_tests.item_insert(code varchar, name varchar, active boolean, price numeric, photo bytea,
  added timestamp, pkid uuid) returns void language sql
  as $$ insert into sqlserver_tests.item values (code, name, active, price, photo, added, pkid) $$;
create function sqlserver_tests.item_select(code varchar) returns setof sqlserver_tests.item language sql
  as $$ select * from sqlserver_tests.item i where i.code = item_select.code $$;
create function sqlserver_tests.item_search(name varchar default null, active boolean default null)
  returns setof sqlserver_tests.item language sql
  as $$ select * from sqlserver_tests.item i where (item_search.name is null or i.name = item_search.name)
        and (item_search.active is null or i.active = item_search.active) order by i.code $$;
create function sqlserver_tests.item_update(code varchar, name varchar, out rowcount int) language sql
  as $$ with u as (update sqlserver_tests.item i set name = item_update.name where i.code = item_update.code returning 1)
        select count(*)::int from u $$;";

        readonly bool started;

        public Database()
        {
            // The port defaults to 1433 when SQLSERVER_PORT is unset, and int.Parse throws on a
            // non-numeric value.
            string port = Environment.GetEnvironmentVariable("SQLSERVER_PORT") ?? "1433";
            // Pooled: under Mono each new connection leaves a timer behind, and many live timers can hang the runner
            // when it unloads the test domain.
            ConnectionString = "Data Source=127.0.0.1," + port + ";Initial Catalog=velveria;User ID=sa;Password=sa";
            if (!Listening(int.Parse(port)))
            {
                RunDb("");
                // The flag records that this fixture launched the server, so only then does
                // Dispose stop it.
                started = true;
            }
            // The whole script runs as one batch through ExecuteNonQuery.
            Execute(Schema);
            // The Enterprise Library block reads its connection string from App.config; Mono lets it be set here.
            ConfigurationManager.ConnectionStrings["VelveRiaConn"].ConnectionString = ConnectionString;
        }

        public string ConnectionString { get; }

        public SqlConnection Open()
        {
            var connection = new SqlConnection(ConnectionString);
            connection.Open();
            return connection;
        }

        public int Execute(string sql)
        {
            using (var connection = Open())
                return new SqlCommand(sql, connection).ExecuteNonQuery();
        }

        public void Dispose()
        {
            // Pools are cleared after the drop so no pooled connection outlives the fixture.
            Execute("drop schema sqlserver_tests cascade");
            SqlConnection.ClearAllPools();
            if (started) RunDb("stop");
        }

        static bool Listening(int port)
        {
            try { using (new TcpClient("127.0.0.1", port)) return true; }
            catch (SocketException) { return false; }
        }

        static void RunDb(string argument)
        {
            var dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (!File.Exists(Path.Combine(dir.FullName, "stubs/SqlServer/run-db.sh"))) dir = dir.Parent;
            var run = Process.Start(new ProcessStartInfo("bash", "stubs/SqlServer/run-db.sh " + argument)
                { WorkingDirectory = dir.FullName, UseShellExecute = false });
            run.WaitForExit();
            // A nonzero exit from run-db.sh fails the fixture.
            Assert.Equal(0, run.ExitCode);
        }
    }

    [CollectionDefinition("database")]
    public class DatabaseCollection : ICollectionFixture<Database> { }
}
