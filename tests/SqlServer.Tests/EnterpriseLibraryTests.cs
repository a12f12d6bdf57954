/*
 * Tests the stub as the Enterprise Library data block reaches it. DatabaseFactory.CreateDatabase
 * builds its database from the VelveRiaConn entry, which the Database fixture rewrites in its
 * constructor before any test here runs. Each test starts from empty tables, inserts through
 * item_insert with positional values and reads back through item_select. Update pushes a one-row
 * change through UpdateDataSet the way a data adapter does.
 */
using System;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>The stand-in as the school data classes reach it: through the Enterprise Library data block.</summary>
    [Collection("database")]
    public class EnterpriseLibraryTests
    {
        readonly Database db;

        public EnterpriseLibraryTests(Database db)
        {
            this.db = db;
            // sale is emptied first because its rows reference item.
            db.Execute("delete from sqlserver_tests.sale; delete from sqlserver_tests.item");
        }

        [Fact]
        public void ProcedureTakesPositionalValuesAndGivesItsRows()
        {
            var data = DatabaseFactory.CreateDatabase();
            var pkid = Guid.NewGuid();
            // The bracketed, mixed-case procedure name still reaches the lowercase PostgreSQL
            // function, and the values fill its parameters in order.
            data.ExecuteNonQuery(data.GetStoredProcCommand("[sqlserver_tests].Item_INSERT",
                "IT0001", "Ruler", true, 12.75m, new byte[] { 9, 8, 7 }, new DateTime(2024, 1, 31), pkid));
            var row = data.ExecuteDataSet(data.GetStoredProcCommand("[sqlserver_tests].Item_SELECT", "IT0001")).Tables[0].Rows[0];
            Assert.Equal("Ruler", row["Name"]);
            Assert.Equal(new byte[] { 9, 8, 7 }, (byte[])row["Photo"]);
            Assert.Equal(pkid, (Guid?)row["PKID"]);
            var duplicate = Assert.Throws<System.Data.SqlClient.SqlException>(() => data.ExecuteNonQuery(data.GetStoredProcCommand(
                "[sqlserver_tests].Item_INSERT", "IT0001", "Again", true, 1m, null, DateTime.Now, Guid.NewGuid())));
            Assert.Equal(2627, duplicate.Number);
        }

        [Fact]
        public void UpdateDataSetFailsWhenTheProcedureUpdatesNoRow()
        {
            var data = DatabaseFactory.CreateDatabase();
            data.ExecuteNonQuery(data.GetStoredProcCommand("[sqlserver_tests].Item_INSERT", "IT0001", "Ruler", true, 1m, null, DateTime.Now, Guid.NewGuid()));
            // As the generated data classes update a row.
            Assert.Equal(1, Update(data, "IT0001", "Pen"));
            Assert.Equal("Pen", data.ExecuteDataSet(data.GetStoredProcCommand("[sqlserver_tests].Item_SELECT", "IT0001")).Tables[0].Rows[0]["Name"]);
            // No row IT0002 exists, so the procedure reports 0 rows and the adapter treats that as
            // a concurrency failure.
            Assert.Throws<DBConcurrencyException>(() => Update(data, "IT0002", "Pen"));
        }

        static int Update(Microsoft.Practices.EnterpriseLibrary.Data.Database data, string code, string name)
        {
            DbCommand command = data.GetStoredProcCommand("[sqlserver_tests].Item_UPDATE");
            // The parameter names @code and @name come from the function's argument names found on
            // the server.
            data.DiscoverParameters(command);
            command.Parameters["@code"].SourceColumn = "Code";
            command.Parameters["@name"].SourceColumn = "Name";
            var ds = new DataSet();
            var table = ds.Tables.Add("Item");
            table.Columns.Add("Code");
            table.Columns.Add("Name");
            table.Rows.Add(code, name);
            // After AcceptChanges, SetModified marks the row as changed, so UpdateDataSet runs
            // only the update command; the insert and delete commands are null.
            ds.AcceptChanges();
            table.Rows[0].SetModified();
            // Returns the number of rows the adapter counted as updated.
            return data.UpdateDataSet(ds, "Item", null, command, null, UpdateBehavior.Standard);
        }
    }
}
