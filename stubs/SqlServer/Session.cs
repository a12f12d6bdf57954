// Stand-in for Microsoft SQL Server: one client connection. Answers pre-login and login, runs SQL batches and
// RPC calls (sp_executesql, procedures by name, parameter discovery) on PostgreSQL, and transaction requests.
using System.Buffers.Binary;
using System.Net.Sockets;
using Npgsql;
using NpgsqlTypes;

namespace SqlServerStandIn;

/// <summary>An error to be sent as a SQL Server error with its number.</summary>
sealed class SqlError : Exception
{
    public int Number { get; }
    public SqlError(int number, string message) : base(message) { Number = number; }
}

sealed class Session
{
    const byte Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF;
    static readonly bool Trace = Environment.GetEnvironmentVariable("SQLSERVER_TRACE") == "1";
    readonly TcpClient client;
    readonly NetworkStream stream;
    readonly NpgsqlDataSource source;
    readonly TdsWriter w = new TdsWriter();
    NpgsqlConnection pg;
    int packetSize = 4096;
    long transaction;

    public Session(TcpClient client, NpgsqlDataSource source)
    {
        this.client = client;
        this.source = source;
        stream = client.GetStream();
    }

    public void Run()
    {
        try
        {
            while (ReadMessage() is (byte type, byte status, byte[] data))
            {
                if ((status & 0x08) != 0) Reset();
                var r = new TdsReader(data);
                if (type is 0x01 or 0x03 or 0x0E) pg ??= source.OpenConnection();
                if (Trace) Console.Error.WriteLine($"[sqlserver] message 0x{type:X2}, status {status}, {data.Length} bytes");
                switch (type)
                {
                    case 0x12: Prelogin(); break;
                    case 0x10: Login(r); break;
                    case 0x01: r.SkipAllHeaders(); Batch(r.Rest()); break;
                    case 0x03: r.SkipAllHeaders(); Rpc(r); break;
                    case 0x0E: r.SkipAllHeaders(); TransactionRequest(r); break;
                    case 0x06: w.Done(Done, TdsWriter.DoneAttn, 0, 0); break;
                    default: throw new NotSupportedException($"message type 0x{type:X2}");
                }
                w.Send(stream, packetSize);
                // Outside a transaction the PostgreSQL connection goes back to the pool between requests, so idle
                // pooled client connections hold none.
                if (transaction == 0 && pg != null) { pg.Dispose(); pg = null; }
            }
        }
        catch (Exception e) when (e is IOException or SocketException or ObjectDisposedException) { }
        catch (Exception e) { Console.Error.WriteLine($"[sqlserver] connection closed: {e}"); }
        finally
        {
            pg?.Dispose();
            client.Dispose();
        }
    }

    (byte, byte, byte[])? ReadMessage()
    {
        var payload = new MemoryStream();
        var header = new byte[8];
        byte type = 0, status = 0;
        do
        {
            if (!Fill(header)) return null;
            type = header[0];
            status |= header[1];
            var body = new byte[BinaryPrimitives.ReadUInt16BigEndian(header.AsSpan(2)) - 8];
            if (!Fill(body)) return null;
            payload.Write(body);
        } while ((header[1] & 1) == 0);
        return (type, status, payload.ToArray());
    }

    bool Fill(byte[] buffer)
    {
        try { stream.ReadExactly(buffer); return true; }
        catch (EndOfStreamException) { return false; }
    }

    void Prelogin()
    {
        // VERSION 15.0.2000, ENCRYPTION not supported, INSTOPT, THREADID, MARS off.
        byte[][] options = { new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
        int offset = options.Length * 5 + 1;
        for (int i = 0; i < options.Length; i++)
        {
            w.Byte((byte)i);
            w.Byte((byte)(offset >> 8)); w.Byte((byte)offset);
            w.Byte(0); w.Byte((byte)options[i].Length);
            offset += options[i].Length;
        }
        w.Byte(0xFF);
        foreach (var option in options) w.Bytes(option);
    }

    void Login(TdsReader r)
    {
        // The user name and password in the login record are never read, so any login succeeds,
        // unlike SQL Server, which checks them before acknowledging.
        r.Position = 4;
        uint version = (uint)r.Int();
        packetSize = Math.Clamp(r.Int(), 512, 32767);
        r.Position = 68;
        int at = r.UShort(), length = r.UShort();
        r.Position = at;
        string database = r.Ucs2(length);
        try
        {
            pg ??= source.OpenConnection();
        }
        catch (Exception e)
        {
            Console.Error.WriteLine($"[sqlserver] login failed: {e.Message}");
            w.Error(4060, 11, $"Cannot open database \"{database}\" requested by the login. {e.Message}", null);
            w.Done(Done, TdsWriter.DoneError, 0, 0);
            return;
        }
        // The requested database name is only echoed back; the session still runs on the one
        // PostgreSQL database of the data source, where SQL Server would switch to that database
        // or refuse the login.
        w.EnvChange(1, database == "" ? pg.Database : database, "master");
        w.EnvChange(7, TdsWriter.Collation, Array.Empty<byte>());
        w.EnvChange(2, "us_english", "");
        w.Token(0xAD, () =>
        {
            w.Byte(1);
            uint ack = Math.Min(version, 0x74000004);
            w.Byte((byte)(ack >> 24)); w.Byte((byte)(ack >> 16)); w.Byte((byte)(ack >> 8)); w.Byte((byte)ack);
            w.BVarChar("Microsoft SQL Server");
            w.Byte(15); w.Byte(0); w.Byte(0x07); w.Byte(0xD0);
        });
        w.EnvChange(4, packetSize.ToString(), "4096");
        w.Done(Done, 0, 0, 0);
    }

    void Batch(string sql)
    {
        if (Trace) Console.Error.WriteLine($"[sqlserver] batch: {sql}");
        try
        {
            var statements = Rewriter.Rewrite(sql);
            for (int i = 0; i < statements.Count; i++)
                Run(statements[i].Sql, new List<NpgsqlParameter>(), Done, i + 1 < statements.Count ? TdsWriter.DoneMore : (ushort)0, true);
            if (statements.Count == 0) w.Done(Done, 0, 0, 0);
        }
        catch (Exception e)
        {
            Fail(e, sql, null);
            w.Done(Done, TdsWriter.DoneError, 0, 0);
        }
    }

    void Rpc(TdsReader r)
    {
        while (!r.End)
        {
            int nameLength = r.UShort();
            // A procedure given by number is recognised only as sp_executesql (10); every other
            // number becomes sp_?, which fails as an unknown procedure, whereas SQL Server also
            // serves numbered calls such as sp_prepare and sp_execute.
            string name = nameLength == 0xFFFF ? (r.UShort() == 10 ? "sp_executesql" : "sp_?") : r.Ucs2(nameLength);
            r.UShort(); // option flags
            var ps = new List<Param>();
            while (!r.End && r.Peek() != 0x80 && r.Peek() != 0xFF) ps.Add(r.ReadParam());
            if (!r.End) r.Byte(); // the next call of the same request
            if (Trace) Console.Error.WriteLine($"[sqlserver] rpc {name}({string.Join(", ", ps.Select(p => $"{p.Name}={p.Value}"))})");
            try
            {
                Call(name, ps);
                // The return status is always 0 and no output parameter values come back, unlike
                // SQL Server, which sends the procedure's RETURN value and each OUTPUT parameter
                // after the call.
                w.ReturnStatus(0);
                w.Done(DoneProc, r.End ? (ushort)0 : TdsWriter.DoneMore, TdsWriter.CmdExecute, 0);
            }
            catch (Exception e)
            {
                Fail(e, name, ps);
                w.Done(DoneProc, TdsWriter.DoneError, TdsWriter.CmdExecute, 0);
                return;
            }
        }
    }

    void Call(string name, List<Param> ps)
    {
        var parts = Procedures.SplitName(name);
        string procedure = parts[^1], schema = parts.Count > 1 ? parts[^2] : null;
        switch (procedure)
        {
            case "sp_executesql":
                ExecuteSql(ps);
                return;
            case "sp_procedure_params_100_managed":
            case "sp_procedure_params_managed":
                string procName = ps.FirstOrDefault(p => p.Name.Equals("@procedure_name", StringComparison.OrdinalIgnoreCase))?.Value as string;
                string procSchema = ps.FirstOrDefault(p => p.Name.Equals("@procedure_schema", StringComparison.OrdinalIgnoreCase))?.Value as string;
                var found = procName == null ? null : Procedures.Find(pg, procSchema?.ToLowerInvariant(), procName.ToLowerInvariant());
                Procedures.WriteParameters(w, found);
                w.Done(DoneInProc, TdsWriter.DoneMore | TdsWriter.DoneCount, TdsWriter.CmdSelect, found == null ? 0 : found.Inputs.Count + 1);
                return;
        }
        var proc = Procedures.Find(pg, schema, procedure) ?? throw new SqlError(2812, $"Could not find stored procedure '{name}'.");
        var (sql, values) = proc.CallText(ps);
        var parameters = values.Select(p => Value(p.Value, p.IsText)).ToList();
        if (!proc.CountsRows)
        {
            Run(sql, parameters, DoneInProc, TdsWriter.DoneMore, proc.ReturnsRows);
            return;
        }
        using var command = new NpgsqlCommand(sql, pg);
        command.Parameters.AddRange(parameters.ToArray());
        w.Done(DoneInProc, TdsWriter.DoneMore | TdsWriter.DoneCount, TdsWriter.CmdUpdate, Convert.ToInt64(command.ExecuteScalar()));
    }

    /// <summary>sp_executesql: the statement, the declarations, then the values by name.</summary>
    void ExecuteSql(List<Param> ps)
    {
        string sql = (string)ps[0].Value;
        var values = ps.Skip(2).ToDictionary(p => p.Name.TrimStart('@').ToLowerInvariant());
        var text = values.Values.Where(p => p.IsText).Select(p => p.Name.TrimStart('@').ToLowerInvariant()).ToHashSet();
        if (Trace) Console.Error.WriteLine($"[sqlserver] sql: {sql}");
        foreach (var (statement, names) in Rewriter.Rewrite(sql, values.Keys.ToHashSet(), text))
            Run(statement, names.Select(n => Value(values[n].Value, values[n].IsText)).ToList(), DoneInProc, TdsWriter.DoneMore, true);
    }

    static NpgsqlParameter Value(object value, bool text) =>
        // Text goes as an untyped literal, so PostgreSQL takes it as the type it is compared with (citext, boolean, date).
        text ? new NpgsqlParameter { NpgsqlDbType = NpgsqlDbType.Unknown, Value = value } : new NpgsqlParameter { Value = value };

    /// <summary>Runs one statement and writes its rows (when <paramref name="rows"/>) and its DONE token.</summary>
    void Run(string sql, List<NpgsqlParameter> values, byte doneToken, ushort status, bool rows)
    {
        if (Trace) Console.Error.WriteLine($"[sqlserver] pg: {sql}");
        using var command = new NpgsqlCommand(sql, pg);
        command.Parameters.AddRange(values.ToArray());
        using var reader = command.ExecuteReader();
        if (rows && reader.FieldCount > 0)
        {
            var columns = Results.Read(reader, out var data);
            w.Rows(columns, data);
            w.Done(doneToken, (ushort)(status | TdsWriter.DoneCount), TdsWriter.CmdSelect, data.Count);
            return;
        }
        while (reader.Read()) { }
        reader.Close();
        ushort statement = sql.TrimStart().Split(' ')[0].ToLowerInvariant() switch
        {
            "insert" => TdsWriter.CmdInsert, "update" => TdsWriter.CmdUpdate, "delete" => TdsWriter.CmdDelete, _ => TdsWriter.CmdExecute,
        };
        int affected = reader.RecordsAffected;
        w.Done(doneToken, (ushort)(status | (affected >= 0 && rows ? TdsWriter.DoneCount : 0)), statement, Math.Max(affected, 0));
    }

    void TransactionRequest(TdsReader r)
    {
        switch (r.UShort())
        {
            case 5: // begin
                // The isolation level and transaction name that follow the request type are not
                // read, so the transaction runs at PostgreSQL's default level rather than the one
                // SQL Server would apply.
                Execute("BEGIN");
                transaction++;
                w.EnvChange(8, BitConverter.GetBytes(transaction), Array.Empty<byte>());
                break;
            case 7: EndTransaction("COMMIT", 9); break;
            case 8: EndTransaction("ROLLBACK", 10); break;
            default:
                w.Error(40527, 16, "Only begin, commit and rollback of a local transaction are served.", null);
                w.Done(Done, TdsWriter.DoneError, 0, 0);
                return;
        }
        w.Done(Done, 0, 0, 0);
    }

    void EndTransaction(string sql, byte envChange)
    {
        Execute(sql);
        w.EnvChange(envChange, Array.Empty<byte>(), BitConverter.GetBytes(transaction));
        transaction = 0;
    }

    /// <summary>A pooled connection taken again: what its last user left open is rolled back.</summary>
    void Reset()
    {
        // Only an open transaction is rolled back here, whereas SQL Server's connection reset also
        // restores the session's SET options and drops its temporary tables.
        if (transaction != 0) Execute("ROLLBACK");
        transaction = 0;
        w.EnvChange(18, Array.Empty<byte>(), Array.Empty<byte>());
    }

    void Execute(string sql)
    {
        using var command = new NpgsqlCommand(sql, pg);
        command.ExecuteNonQuery();
    }

    /// <summary>Writes an error as SQL Server would number it, and logs the failed statement.</summary>
    void Fail(Exception e, string what, List<Param> ps)
    {
        var (number, message) = e switch
        {
            SqlError s => (s.Number, s.Message),
            PostgresException p => (Errors.Number(p), p.MessageText + (p.Detail != null ? " " + p.Detail : "")),
            _ => (50000, e.Message),
        };
        string args = ps == null ? "" : $" ({string.Join(", ", ps.Select(p => $"{p.Name}={p.Value}"))})";
        Console.Error.WriteLine($"[sqlserver] error {number}: {message}\n  in: {what}{args}");
        w.Error(number, 16, message, ps == null ? null : what);
    }
}

static class Errors
{
    /// <summary>The SQL Server error number for a PostgreSQL error state.</summary>
    public static int Number(PostgresException e) => e.SqlState switch
    {
        "23505" => 2627, // unique key
        "23503" or "23514" => 547, // foreign key, check
        "23502" => 515, // NULL into a column that takes none
        "42P01" => 208, // invalid object name
        "42703" => 207, // invalid column name
        "42883" => 195, // not a recognised function
        "42601" => 102, // incorrect syntax
        "22P02" or "22007" or "22008" => 245, // conversion failed
        "22001" => 8152, // string would be truncated
        "22012" => 8134, // divide by zero
        "40P01" => 1205, // deadlock
        _ => 50000,
    };
}
