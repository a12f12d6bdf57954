/*
 * Checks what plain System.Data.SqlClient code sees through the stub over PostgreSQL:
 * parameterized batches, procedure discovery and calls, row counts, varbinary, error numbers,
 * rewritten T-SQL and transactions. Each test opens its own connection from the shared Database
 * fixture, whose tables the constructor empties, and fills them with Insert before querying.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>What the school code does through System.Data.SqlClient, against the stand-in and PostgreSQL.</summary>
    [Collection("database")]
    public class SqlClientTests
    {
        readonly Database db;

        public SqlClientTests(Database db)
        {
            this.db = db;
            // xUnit creates a new instance for each test, so every test starts with empty tables.
            db.Execute("delete from sqlserver_tests.sale; delete from sqlserver_tests.item");
        }

        /// <summary>
        /// Sets only code, name, active and photo, so price, added and pkid stay null.
        /// </summary>
        void Insert(SqlConnection connection, string code, string name, bool active = true, byte[] photo = null)
        {
            var command = new SqlCommand("insert into sqlserver_tests.item(code, name, active, photo) values (@code, @name, @active, @photo)", connection);
            command.Parameters.AddWithValue("@code", code);
            command.Parameters.AddWithValue("@name", name);
            command.Parameters.AddWithValue("@active", active);
            // A null photo goes as DBNull with the varbinary(max) type (size -1), since
            // AddWithValue cannot infer a type from null.
            command.Parameters.Add("@photo", SqlDbType.VarBinary, -1).Value = (object)photo ?? DBNull.Value;
            command.ExecuteNonQuery();
        }

        [Fact]
        public void BatchWithParametersGivesTheNextIdNumberAsInt()
        {
            using (var connection = db.Open())
            {
                Insert(connection, "IT0007", "a");
                Insert(connection, "IT0012", "b");
                Insert(connection, "IT", "no number"); // SQL Server converts '' to 0
                Insert(connection, "XX0099", "other prefix");
                // GenerateID.getNum(schema)
                var command = new SqlCommand("Select Max(Convert(int, SubString([code], 3 , 4 ))) from [sqlserver_tests].[item] Where code like @Prefix + '%'", connection);
                command.Parameters.AddWithValue("@Prefix", "IT");
                Assert.Equal(12, (int)command.ExecuteScalar());
            }
        }

        [Fact]
        public void ProcedureFoundByDiscoveryTakesPositionalValues()
        {
            using (var connection = db.Open())
            {
                // The schema is written in another case and still resolves to the lowercase
                // function.
                var insert = new SqlCommand("[SqlServer_Tests].Item_INSERT", connection) { CommandType = CommandType.StoredProcedure };
                // Discovery lists @RETURN_VALUE first, even for a function returning void, then
                // the function's arguments in lowercase; varchar comes back as NVarChar, boolean
                // as Bit, numeric as Decimal, bytea as VarBinary, timestamp as DateTime and uuid
                // as UniqueIdentifier.
                SqlCommandBuilder.DeriveParameters(insert);
                var parameters = insert.Parameters.Cast<SqlParameter>().ToList();
                Assert.Equal(new[] { "@RETURN_VALUE", "@code", "@name", "@active", "@price", "@photo", "@added", "@pkid" },
                    parameters.Select(p => p.ParameterName));
                Assert.Equal(ParameterDirection.ReturnValue, parameters[0].Direction);
                Assert.Equal(new[] { SqlDbType.NVarChar, SqlDbType.NVarChar, SqlDbType.Bit, SqlDbType.Decimal, SqlDbType.VarBinary, SqlDbType.DateTime, SqlDbType.UniqueIdentifier },
                    parameters.Skip(1).Select(p => p.SqlDbType).ToArray());
                // As the Enterprise Library block assigns values: by position after @RETURN_VALUE.
                var pkid = Guid.NewGuid();
                var added = new DateTime(2024, 2, 29, 13, 45, 10);
                object[] values = { "IT0001", "Ruler", true, 12.75m, new byte[] { 1, 2, 3 }, added, pkid };
                // i + 1 skips @RETURN_VALUE, so values[0] goes to @code.
                for (int i = 0; i < values.Length; i++) insert.Parameters[i + 1].Value = values[i];
                insert.ExecuteNonQuery();

                var select = new SqlCommand("[sqlserver_tests].[ITEM_SELECT]", connection) { CommandType = CommandType.StoredProcedure };
                // The parameter is named @Code in a different case from the function's argument
                // and still binds.
                select.Parameters.AddWithValue("@Code", "IT0001");
                var table = new DataTable();
                new SqlDataAdapter(select).Fill(table);
                var row = table.Rows.Cast<DataRow>().Single();
                Assert.Equal("Ruler", row["Name"]);
                // The columns come back in lowercase; DataRow lookup by name ignores case when no
                // two columns differ only by case.
                Assert.Equal(true, row["Active"]);
                Assert.Equal(12.75m, row["Price"]);
                Assert.Equal(added, row["Added"]);
                Assert.Equal(pkid, (Guid?)row["PKID"]);
            }
        }

        [Fact]
        public void NamedParametersLeftOutTakeTheFunctionDefaults()
        {
            using (var connection = db.Open())
            {
                Insert(connection, "IT0001", "a", active: true);
                Insert(connection, "IT0002", "b", active: false);
                var search = new SqlCommand("sqlserver_tests.item_search", connection) { CommandType = CommandType.StoredProcedure };
                // Only @active is sent, so name takes its null default and matches any row; the
                // text False is taken as the boolean, so only the inactive IT0002 comes back.
                search.Parameters.AddWithValue("@active", "False"); // DataUtil sends every value as text
                using (var reader = search.ExecuteReader())
                {
                    Assert.True(reader.Read());
                    Assert.Equal("IT0002", reader["code"]);
                    Assert.False(reader.Read());
                }
            }
        }

        [Fact]
        public void UpdateReportsTheRowsItTouched()
        {
            using (var connection = db.Open())
            {
                Insert(connection, "IT0001", "a");
                var update = new SqlCommand("update sqlserver_tests.item set name = @name where code = @code", connection);
                update.Parameters.AddWithValue("@name", "b");
                update.Parameters.AddWithValue("@code", "none");
                // The count is of rows matched, 0 when no code matches.
                Assert.Equal(0, update.ExecuteNonQuery());
                update.Parameters["@code"].Value = "IT0001";
                Assert.Equal(1, update.ExecuteNonQuery());
                // DataUtil.CustomUpdate sends a batch without parameters.
                Assert.Equal(1, new SqlCommand("UPDATE sqlserver_tests.item set Active='false' where Active='true'", connection).ExecuteNonQuery());
                Assert.Equal(0, new SqlCommand("UPDATE sqlserver_tests.item set Active='false' where Active='true'", connection).ExecuteNonQuery());
            }
        }

        [Fact]
        public void VarbinaryComesBackAsItWent()
        {
            // 20000 bytes where each value is i * 7 cut to a byte, for example i = 40 gives 280,
            // stored as 24.
            var large = Enumerable.Range(0, 20000).Select(i => (byte)(i * 7)).ToArray();
            using (var connection = db.Open())
            {
                Insert(connection, "IT0001", "large", photo: large);
                Insert(connection, "IT0002", "small", photo: new byte[] { 0, 255 });
                Insert(connection, "IT0003", "none");
                var select = new SqlCommand("select photo from sqlserver_tests.item where code = @code", connection);
                select.Parameters.AddWithValue("@code", "IT0001");
                Assert.Equal(large, (byte[])select.ExecuteScalar());
                select.Parameters["@code"].Value = "IT0002";
                Assert.Equal(new byte[] { 0, 255 }, (byte[])select.ExecuteScalar());
                select.Parameters["@code"].Value = "IT0003";
                // A null column comes back as DBNull.Value, not null.
                Assert.Equal(DBNull.Value, select.ExecuteScalar());
            }
        }

        [Fact]
        public void PostgresErrorsArriveWithSqlServerNumbers()
        {
            using (var connection = db.Open())
            {
                Insert(connection, "IT0001", "a");
                var duplicate = Assert.Throws<SqlException>(() => Insert(connection, "IT0001", "again"));
                Assert.Equal(2627, duplicate.Number);
                // sale.code references item, and no item has the code none.
                var foreignKey = Assert.Throws<SqlException>(() => new SqlCommand("insert into sqlserver_tests.sale values (1, 'none')", connection).ExecuteNonQuery());
                Assert.Equal(547, foreignKey.Number);
                var missing = new SqlCommand("sqlserver_tests.nothing_select", connection) { CommandType = CommandType.StoredProcedure };
                // Running a missing procedure raises a SqlException with its own number, while
                // deriving its parameters throws InvalidOperationException instead.
                Assert.Equal(2812, Assert.Throws<SqlException>(() => missing.ExecuteNonQuery()).Number);
                Assert.Throws<InvalidOperationException>(() => SqlCommandBuilder.DeriveParameters(missing));
                // The connection stays usable after an error.
                Assert.Equal(1, new SqlCommand("select count(*) from sqlserver_tests.item", connection).ExecuteScalar());
            }
        }

        [Fact]
        public void TSqlFormsAreRewrittenForPostgres()
        {
            using (var connection = db.Open())
            {
                Insert(connection, "IT0001", "Ruler", active: true);
                Insert(connection, "IT0002", "Pen", active: true);
                Insert(connection, "IT0003", "Ink", active: false);
                // Among active rows in descending code order, IT0002 comes first, so Top 1 gives
                // its name joined to its code with a comma; IT0003 is left out because it is
                // inactive.
                var top = new SqlCommand("Select Top 1 ([Name] + ', '+ coalesce(code,'')) as Label from [sqlserver_tests].[item] where Active = 'True' order by Code desc", connection);
                Assert.Equal("Pen, IT0002", top.ExecuteScalar());
                // Count(*) comes back as an int, not a 64-bit number.
                Assert.IsType<int>(new SqlCommand("SELECT Count(*) FROM [sqlserver_tests].[item] WHERE active='false'", connection).ExecuteScalar());
                // Top 3 written directly against the star is accepted.
                Assert.Equal(new[] { "IT0001", "IT0002", "IT0003" }, Read(connection, "Select Top 3* from sqlserver_tests.item order by code"));
            }
        }

        [Fact]
        public void RolledBackTransactionLeavesNoRows()
        {
            using (var connection = db.Open())
            {
                // The rolled-back insert leaves no row, while the committed one on the same
                // connection stays.
                var transaction = connection.BeginTransaction();
                new SqlCommand("insert into sqlserver_tests.item(code) values ('IT0001')", connection, transaction).ExecuteNonQuery();
                transaction.Rollback();
                transaction = connection.BeginTransaction();
                new SqlCommand("insert into sqlserver_tests.item(code) values ('IT0002')", connection, transaction).ExecuteNonQuery();
                transaction.Commit();
                Assert.Equal(new[] { "IT0002" }, Read(connection, "select code from sqlserver_tests.item"));
            }
        }

        static string[] Read(SqlConnection connection, string sql)
        {
            var table = new DataTable();
            new SqlDataAdapter(sql, connection).Fill(table);
            // Reads the first column of each row as a string, so a null value would fail the cast.
            return table.Rows.Cast<DataRow>().Select(r => (string)r[0]).ToArray();
        }
    }
}
