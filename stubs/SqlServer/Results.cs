// Stand-in for Microsoft SQL Server: turns a PostgreSQL result into columns of SQL Server types.
using System.Text.RegularExpressions;
using Npgsql;

namespace SqlServerStandIn;

static class Results
{
    /// <summary>Reads all rows and chooses each column's SQL Server type from its values.</summary>
    public static List<Column> Read(NpgsqlDataReader reader, out List<object[]> rows)
    {
        rows = new List<object[]>();
        while (reader.Read())
        {
            var row = new object[reader.FieldCount];
            for (int i = 0; i < row.Length; i++) row[i] = reader.IsDBNull(i) ? DBNull.Value : reader.GetValue(i) ?? DBNull.Value;
            rows.Add(row);
        }
        var columns = new List<Column>();
        for (int i = 0; i < reader.FieldCount; i++)
        {
            string name = reader.GetName(i) == "?column?" ? "" : reader.GetName(i);
            var values = rows.Select(r => r[i]).Where(v => v is not DBNull).ToList();
            Type type = reader.GetFieldType(i);
            string pgType = reader.GetDataTypeName(i);
            // Types follow the values read: a decimal without a declared scale takes its values'
            // largest scale, and text or bytes become max only when a value passes 4000 characters
            // or 8000 bytes, whereas SQL Server declares column types from the query.
            columns.Add(type switch
            {
                _ when type == typeof(short) || type == typeof(byte) => new Column(name, Kind.SmallInt),
                _ when type == typeof(int) => new Column(name, Kind.Int),
                // COUNT and SUM give bigint in PostgreSQL, int in SQL Server; the school schema has no bigint.
                _ when type == typeof(long) => new Column(name, values.All(v => (long)v is >= int.MinValue and <= int.MaxValue) ? Kind.Int : Kind.BigInt),
                _ when type == typeof(bool) => new Column(name, Kind.Bit),
                _ when type == typeof(float) => new Column(name, Kind.Real),
                _ when type == typeof(double) => new Column(name, Kind.Float),
                _ when type == typeof(decimal) && pgType == "money" => new Column(name, Kind.Money),
                _ when type == typeof(decimal) => new Column(name, Kind.Decimal, Scale(pgType, values)),
                _ when type == typeof(DateTime) => new Column(name, Kind.DateTime),
                _ when type == typeof(Guid) => new Column(name, Kind.Guid),
                _ when type == typeof(byte[]) => new Column(name, Kind.VarBinary, Max: values.Any(v => ((byte[])v).Length > 8000)),
                _ => new Column(name, Kind.NVarChar, Max: values.Any(v => v.ToString().Length > 4000)),
            });
        }
        return columns;
    }

    static byte Scale(string pgType, List<object> values)
    {
        var m = Regex.Match(pgType, @"\(\d+,(\d+)\)");
        if (m.Success) return byte.Parse(m.Groups[1].Value);
        return (byte)Math.Min(38, values.Select(v => TdsWriter.Scale((decimal)v)).DefaultIfEmpty(0).Max());
    }
}
