/*
 * Supports importing a spreadsheet into SQL Server. getExcelRecords reads one worksheet of an .xls
 * or .xlsx file through OLE DB into a DataTable, and bulkInsert copies such a table into a named
 * database table inside one transaction. deleteTempFile removes a file. getColumns reads the
 * column list configured for the current user's school and a table, and importErrors turns a SQL
 * error number into a message.
 */
using System.Web;
using System.IO;
using System.Data;
using System.Data.OleDb;
using System.Data.SqlClient;

namespace VelveRia.Classes.Utilities
{
    public class dataImports
    {
        /// <summary>
        /// Returns an empty string for any extension other than ".xls" or ".xlsx", in any letter case.
        /// </summary>
        public string getConnString(string fileName, string extension)
        {
            string connString = "";
            if (string.Equals(extension, ".xls", System.StringComparison.OrdinalIgnoreCase))
            {
                // HDR=Yes makes the first sheet row the column names, and IMEX=1 makes the
                // provider read mixed-type columns as text.
                connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
                + fileName + ";Extended Properties=\"Excel 8.0;HDR=Yes;IMEX=1\"";
            }
            else if (string.Equals(extension, ".xlsx", System.StringComparison.OrdinalIgnoreCase))
            {
                connString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source="
                + fileName + ";Extended Properties=\"Excel 12.0;HDR=Yes;IMEX=1\"";
            }
            return connString;
        }

        /// <summary>
        /// Reads the first worksheet the provider lists into a DataTable whose column names come from
        /// the header row. The provider lists the worksheets by name, not in workbook order.
        /// </summary>
        public DataTable getExcelRecords(string fileName, string extension)//table as datatable for sql import
        {
            // With an unsupported extension the connection string is empty, and Open below fails.
            string connString = getConnString(fileName, extension);

            using (OleDbConnection excelConn = new OleDbConnection(connString))
            {
                OleDbCommand excelCmd = new OleDbCommand();
                try
                {
                    excelConn.Open();
                    DataTable excelSheets = excelConn.GetOleDbSchemaTable(
                        OleDbSchemaGuid.Tables, null);
                    // Column 2 of the Tables schema is TABLE_NAME, which lists named ranges too. A
                    // worksheet's name ends in $ ($' when quoted), and only the first listed
                    // worksheet is read.
                    string getSheetName = excelSheets.Rows[0][2].ToString();
                    // If no entry ends in $, the first listed entry, possibly a named range, stays
                    // selected.
                    foreach (DataRow sheet in excelSheets.Rows)
                    {
                        string name = sheet[2].ToString();
                        if (name.EndsWith("$") || name.EndsWith("$'"))
                        {
                            getSheetName = name;
                            break;
                        }
                    }
                    // The sheet name goes inside brackets as listed, so Sheet1$ gives Select *
                    // FROM [Sheet1$].
                    string SqlValidR = "Select * FROM [" + getSheetName + "]";
                    excelCmd.CommandType = CommandType.Text;
                    excelCmd.Connection = excelConn;
                    excelCmd.CommandText = SqlValidR;
                }
                catch (OleDbException ex)
                {
                    // After an OLE DB error the message is shown and the exception is rethrown, so
                    // the Fill below is not reached.
                    Alert.Show(ex.Message);
                    throw;
                }

                // The connection is already open, so Fill uses it and leaves it open until the
                // using block disposes it.
                OleDbDataAdapter excelData = new OleDbDataAdapter(excelCmd);
                DataTable dtRecords = new DataTable();
                excelData.SelectCommand = excelCmd;
                excelData.Fill(dtRecords);
                return dtRecords;
            }
        }

        /// <summary>
        /// Copies all rows of dtRecords into tableName in one transaction. The method either
        /// returns true after the commit or throws, with a SqlException first rolling the
        /// transaction back.
        /// </summary>
        public bool bulkInsert(DataTable dtRecords, string tableName)
        {
            bool isBulkInserted = false;
            string connString = new ConnString().ConnectString;
            using (SqlConnection dbConn = new SqlConnection(connString))
            {
                dbConn.Open();
                SqlTransaction bulkTransaction = dbConn.BeginTransaction();

                using (SqlBulkCopy sqlBulk = new SqlBulkCopy(dbConn,
                    SqlBulkCopyOptions.Default, bulkTransaction))
                {
                    sqlBulk.DestinationTableName = tableName;
                    // Columns are mapped by name, not position, so every source column name must
                    // exist in tableName. For example, a sheet with the headers Name and Age fills
                    // only those two columns.
                    for (int i = 0; i < dtRecords.Columns.Count; i++)
                    {
                        string workCols = dtRecords.Columns[i].ColumnName;
                        sqlBulk.ColumnMappings.Add(workCols, workCols);
                    }

                    try
                    {
                        sqlBulk.WriteToServer(dtRecords);
                        bulkTransaction.Commit();
                        dbConn.Dispose();
                        isBulkInserted = true;
                    }
                    catch (SqlException sqlEx)
                    {
                        bulkTransaction.Rollback();
                        isBulkInserted = false;
                        throw sqlEx;
                    }
                    finally
                    {
                        dbConn.Close();
                        dbConn.Dispose();
                    }
                }
            }
            return isBulkInserted;
        }

        /// <summary>
        /// Does nothing when no file exists at path.
        /// </summary>
        public void deleteTempFile(string path)
        {
            if (File.Exists(path))
                File.Delete(path);
        }

        /// <summary>
        /// Returns the column list stored for this school and table, or null when the lookup
        /// throws.
        /// </summary>
        public string getColumns(string tableName)
        {
            string schoolID = new GetUser().SchoolID;
            try
            {
                VelveRia.Classes.Data.School.ImportSetup idInfo = Data.School.ImportSetup.Get(schoolID, tableName);
                return idInfo.Columns;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// Only 2627 gets a specific message; any other number, including 0, gives the generic
        /// text.
        /// </summary>
        public string importErrors(int exNum)
        {
            string message = "";
            switch (exNum)
            {
                case (2627):
                    message = "Unique Key Violation, Cannot insert duplicate key";
                    break;
                default:
                    message = "Database Error";
                    break;
            }
            return message;
        }
    }
}
