// Stand-in for Microsoft SQL Server: stored procedures. A procedure called by name runs the PostgreSQL function or
// procedure of that name (unquoted, so lower case in PostgreSQL), and sp_procedure_params_(100_)managed describes
// its parameters from pg_proc, @RETURN_VALUE first, as SqlCommandBuilder.DeriveParameters reads them.
using Npgsql;

namespace SqlServerStandIn;

sealed class Procedure
{
    public string Schema, Name;
    public char Kind; // f: function, p: procedure
    public bool Void;
    public List<string> Inputs = new List<string>(), Types = new List<string>();

    public List<string> Outputs = new List<string>();

    public bool ReturnsRows => Kind != 'p' && !Void;

    /// <summary>
    /// A function whose one output is rowcount reports it as the row count of the call, as SQL Server reports an
    /// UPDATE inside a procedure (the Enterprise Library's UpdateDataSet fails a row whose update counts none).
    /// </summary>
    public bool CountsRows => Kind == 'f' && Outputs.Count == 1 && Outputs[0] == "rowcount";

    /// <summary>The PostgreSQL call, with named parameters mapped by name and unnamed ones by position.</summary>
    public (string, List<Param>) CallText(List<Param> ps)
    {
        var args = new List<string>();
        var values = new List<Param>();
        foreach (var p in ps)
        {
            string key = p.Name.TrimStart('@');
            int index = key == "" ? values.Count : Inputs.FindIndex(n => n.Equals(key, StringComparison.OrdinalIgnoreCase));
            if (index < 0 || index >= Inputs.Count)
                throw new SqlError(key == "" ? 8144 : 8145, key == "" ? $"Procedure or function {Name} has too many arguments specified."
                    : $"@{key} is not a parameter for procedure {Name}.");
            values.Add(p);
            string arg = $"${values.Count}::{Types[index]}";
            args.Add(key == "" ? arg : $"{Quote(Inputs[index])} => {arg}");
        }
        string call = $"{Quote(Schema)}.{Quote(Name)}({string.Join(", ", args)})";
        return (Kind == 'p' ? "CALL " + call : Void ? "SELECT " + call : "SELECT * FROM " + call, values);
    }

    static string Quote(string name) => "\"" + name.Replace("\"", "\"\"") + "\"";
}

static class Procedures
{
    /// <summary>[server].[db].[schema].[name] (brackets or quotes, any case) split into lower-case parts.</summary>
    public static List<string> SplitName(string name)
    {
        var parts = new List<string>();
        var part = new System.Text.StringBuilder();
        char close = '\0';
        foreach (char c in name)
        {
            if (close != '\0') { if (c == close) close = '\0'; else part.Append(c); }
            else if (c == '[') close = ']';
            else if (c == '"') close = '"';
            else if (c == '.') { parts.Add(part.ToString()); part.Clear(); }
            else if (!char.IsWhiteSpace(c)) part.Append(c);
        }
        parts.Add(part.ToString());
        var lower = parts.Select(p => p.ToLowerInvariant()).ToList();
        if (lower.Count > 1 && lower[^2] is "dbo" or "") lower[^2] = null;
        return lower;
    }

    const string Query = @"
select n.nspname, p.proname, p.prokind, p.prorettype = 'void'::regtype,
       coalesce(p.proargnames, array[]::text[]), coalesce(p.proargmodes::text[], array[]::text[]),
       array(select format_type(t, null) from unnest(p.proargtypes::oid[]) with ordinality u(t, o) order by o)
from pg_proc p join pg_namespace n on n.oid = p.pronamespace
where lower(p.proname) = $1 and p.prokind in ('f', 'p')
  and (lower(n.nspname) = $2 or $2 is null and n.nspname not in ('pg_catalog', 'information_schema'))
order by n.nspname = 'public' desc, p.pronargs desc
limit 1";

    /// <summary>The function or procedure of that name (schema null: any, public first), or null.</summary>
    public static Procedure Find(NpgsqlConnection pg, string schema, string name)
    {
        using var command = new NpgsqlCommand(Query, pg);
        command.Parameters.Add(new NpgsqlParameter { Value = name });
        command.Parameters.Add(new NpgsqlParameter { Value = (object)schema ?? DBNull.Value, NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Text });
        using var r = command.ExecuteReader();
        if (!r.Read()) return null;
        var proc = new Procedure { Schema = r.GetString(0), Name = r.GetString(1), Kind = r.GetChar(2), Void = r.GetBoolean(3) };
        var names = (string[])r.GetValue(4);
        var modes = (string[])r.GetValue(5);
        proc.Types.AddRange((string[])r.GetValue(6));
        // Without modes every argument is an input; with them, inputs are i, b (inout) and v (variadic).
        for (int i = 0; i < (modes.Length == 0 ? proc.Types.Count : modes.Length); i++)
            if (modes.Length == 0 || modes[i] is "i" or "b" or "v")
                proc.Inputs.Add(i < names.Length ? names[i] : "");
            else if (i < names.Length)
                proc.Outputs.Add(names[i]);
        return proc;
    }

    static readonly string[] Names =
    {
        "PARAMETER_NAME", "PARAMETER_TYPE", "MANAGED_DATA_TYPE", "CHARACTER_MAXIMUM_LENGTH", "NUMERIC_PRECISION",
        "NUMERIC_SCALE", "TYPE_CATALOG_NAME", "TYPE_SCHEMA_NAME", "TYPE_NAME", "XML_CATALOGNAME", "XML_SCHEMANAME",
        "XML_SCHEMACOLLECTIONNAME", "UDT_NAME", "SS_DATETIME_PRECISION",
    };

    static readonly Kind[] Kinds =
    {
        Kind.NVarChar, Kind.SmallInt, Kind.SmallInt, Kind.Int, Kind.SmallInt, Kind.SmallInt, Kind.NVarChar,
        Kind.NVarChar, Kind.NVarChar, Kind.NVarChar, Kind.NVarChar, Kind.NVarChar, Kind.NVarChar, Kind.SmallInt,
    };

    /// <summary>
    /// The SQL Server type of a PostgreSQL type: SqlDbType number, name, maximal length (0: max), precision, scale.
    /// </summary>
    static (short, string, int?, short, short) SqlType(string pgType) => pgType switch
    {
        "integer" => (8, "int", null, 10, 0),
        "smallint" => (16, "smallint", null, 5, 0),
        "bigint" => (0, "bigint", null, 19, 0),
        "boolean" => (2, "bit", null, 1, 0),
        "numeric" => (5, "decimal", null, 38, 10),
        "money" => (9, "money", null, 19, 4),
        "double precision" => (6, "float", null, 53, 0),
        "real" => (13, "real", null, 24, 0),
        "date" or "timestamp without time zone" or "timestamp with time zone" => (4, "datetime", null, 23, 3),
        "uuid" => (14, "uniqueidentifier", null, 0, 0),
        "bytea" => (21, "varbinary", 0, 0, 0),
        _ => (12, "nvarchar", 0, 0, 0),
    };

    /// <summary>The parameter rows of a procedure (none when it was not found).</summary>
    public static void WriteParameters(TdsWriter w, Procedure proc)
    {
        var rows = new List<object[]>();
        if (proc != null)
        {
            rows.Add(new object[] { "@RETURN_VALUE", (short)4, (short)8, null, (short)10, (short)0, null, null, "int", null, null, null, null, null });
            for (int i = 0; i < proc.Inputs.Count; i++)
            {
                var (type, name, length, precision, scale) = SqlType(proc.Types[i]);
                rows.Add(new object[] { "@" + proc.Inputs[i], (short)1, type, length, precision, scale, null, null, name, null, null, null, null, null });
            }
        }
        w.Rows(Names.Select((n, i) => new Column(n, Kinds[i])).ToList(), rows);
    }
}
