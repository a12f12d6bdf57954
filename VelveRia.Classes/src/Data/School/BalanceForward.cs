/*
 * Maps rows of the [myfinance].[BalanceForward] table, keyed by student and school, to plain
 * objects and runs the table's stored procedures through an Enterprise Library Database from
 * DatabaseFactory. Reads go through Get or Search, which execute the SELECT or SEARCH procedure,
 * and MapFrom turns each returned DataRow into an object, leaving a property null where the column
 * is DBNull. Insert and Delete pass their values to the procedure by position, while the static
 * Update sets discovered parameters by name. The instance Update copies the object into a one-row
 * DataSet through MapTo and lets UpdateDataSet send it. Each write has an overload taking a
 * DbTransaction, and the shorter overloads pass null so the command runs without one.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Collections.Generic;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School {
    /// <summary>
    /// Encapsulates access to [myfinance].[BalanceForward] table in database
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class BalanceForward {
        /// <summary>
        /// Gets or sets the StudentID property for the BalanceForward table
        /// </summary>
        public string StudentID {
            get { return _studentID; }
            set { _studentID = value; }
        }

        // Private variable for StudentID property
        private string _studentID = null;

        /// <summary>
        /// Gets or sets the SchoolID property for the BalanceForward table
        /// </summary>
        public string SchoolID {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        // Private variable for SchoolID property
        private string _schoolID = null;

        /// <summary>
        /// Gets or sets the Amount property for the BalanceForward table
        /// </summary>
        public double? Amount {
            get { return _amount; }
            set { _amount = value; }
        }

        // Private variable for Amount property
        private double? _amount = null;

        /// <summary>
        /// Gets or sets the Credit property for the BalanceForward table
        /// </summary>
        public bool? Credit {
            get { return _credit; }
            set { _credit = value; }
        }

        // Private variable for Credit property
        private bool? _credit = null;

        /// <summary>
        /// Gets or sets the ClassID property for the BalanceForward table
        /// </summary>
        public string ClassID {
            get { return _classID; }
            set { _classID = value; }
        }

        // Private variable for ClassID property
        private string _classID = null;

        /// <summary>
        /// Gets or sets the TermID property for the BalanceForward table
        /// </summary>
        public string TermID {
            get { return _termID; }
            set { _termID = value; }
        }

        // Private variable for TermID property
        private string _termID = null;

        /// <summary>
        /// Map the fields in this object to the given DataSet
        /// </summary>
        protected void MapTo(DataSet ds) {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // Columns are added without checking for existing ones, so the table must not already
            // hold columns with these names, or Columns.Add throws; the instance Update always
            // passes a new, empty DataSet.
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("Credit", typeof(bool));
            ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // A null string or an empty nullable is written as DBNull.Value, so the row carries a
            // database null that the update command then sends for that parameter.
            if (this.StudentID == null)
                dr["StudentID"] = System.DBNull.Value;
            else
                dr["StudentID"] = this.StudentID;
            if (this.SchoolID == null)
                dr["SchoolID"] = System.DBNull.Value;
            else
                dr["SchoolID"] = this.SchoolID;
            if (!this.Amount.HasValue)
                dr["Amount"] = System.DBNull.Value;
            else
                dr["Amount"] = this.Amount;
            if (!this.Credit.HasValue)
                dr["Credit"] = System.DBNull.Value;
            else
                dr["Credit"] = this.Credit;
            if (this.ClassID == null)
                dr["ClassID"] = System.DBNull.Value;
            else
                dr["ClassID"] = this.ClassID;
            if (this.TermID == null)
                dr["TermID"] = System.DBNull.Value;
            else
                dr["TermID"] = this.TermID;

            // The row is added in the Added state and is the only row in the table, which the
            // instance Update depends on when it reads Tables[0].Rows[0].
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Map the fields in the given DataSet to this object
        /// </summary>
        protected void MapFrom(DataRow dr) {
            // Each column is checked for DBNull first because the Convert calls would not give
            // null for it; a DBNull column leaves the property null, and any other value is
            // converted to the property's type.
            if (dr["StudentID"] == System.DBNull.Value) {
                string string_StudentID = null;
                this.StudentID = null;
                StudentID = string_StudentID;
            } else
                this.StudentID = System.Convert.ToString(dr["StudentID"]);
            if (dr["SchoolID"] == System.DBNull.Value) {
                string string_SchoolID = null;
                this.SchoolID = null;
                SchoolID = string_SchoolID;
            } else
                this.SchoolID = System.Convert.ToString(dr["SchoolID"]);
            if (dr["Amount"] == System.DBNull.Value) {
                double? double_Amount = null;
                this.Amount = Amount = double_Amount;
            } else
                this.Amount = System.Convert.ToDouble(dr["Amount"]);
            if (dr["Credit"] == System.DBNull.Value) {
                bool? bool_Credit = null;
                this.Credit = Credit = bool_Credit;
            } else
                this.Credit = System.Convert.ToBoolean(dr["Credit"]);
            if (dr["ClassID"] == System.DBNull.Value) {
                string string_ClassID = null;
                this.ClassID = null;
                ClassID = string_ClassID;
            } else
                this.ClassID = System.Convert.ToString(dr["ClassID"]);
            if (dr["TermID"] == System.DBNull.Value) {
                string string_TermID = null;
                this.TermID = null;
                TermID = string_TermID;
            } else
                this.TermID = System.Convert.ToString(dr["TermID"]);
        }

        /// <summary>
        /// Map an existing DataSet into an array of objects given a table name
        /// </summary>
        public static BalanceForward[] MapFrom(DataSet ds) {
            List<BalanceForward> balanceForward_list = new List<BalanceForward>();
            
            // Ensure the DataSet is not null
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // A table with no rows yields an empty array rather than an exception, so a Search
            // with no matches returns a zero-length array.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return balanceForward_list.ToArray();
            else {
                if (ds.Tables[TABLE_NAME] == null)
                    throw new ApplicationException("Cannot find table [myfinance].[BalanceForward] in DataSet.");

                if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                    throw new ApplicationException("Table [myfinance].[BalanceForward] is empty.");

                // One new object is built per row, in the table's row order.
                foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
                    BalanceForward balanceForward = new BalanceForward();
                    balanceForward.MapFrom(dr);
                    balanceForward_list.Add(balanceForward);
                }
                return balanceForward_list.ToArray();
            }
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static BalanceForward Get(string studentID, string schoolID) {
            BalanceForward balanceForward = new BalanceForward();
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_SELECT";
            // The values are matched to the procedure's parameters by position, so studentID and
            // then schoolID must follow the procedure's parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
            DataSet ds = database.ExecuteDataSet(dbCommand);

            // Only the first returned row is mapped; when no row comes back an
            // ApplicationException is thrown instead of returning an empty object.
            if (ds != null && ds.Tables[0].Rows.Count != 0) {
                ds.Tables[0].TableName = TABLE_NAME;
                balanceForward.MapFrom(ds.Tables[0].Rows[0]);
            } else throw new ApplicationException("Could not get BalanceForward ID:" + studentID.ToString()+schoolID.ToString() + " from Database.");
            return balanceForward;
        }

        /// <summary>
        /// Values go to the INSERT procedure by position in the order studentID, schoolID, amount,
        /// credit, classID, termID, and the scalar result is discarded. A non-null transaction lets
        /// the insert commit or roll back together with other writes on it.
        /// </summary>
        public void Insert(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID, DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, amount, credit, classID, termID);
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID) {
            this.Insert(studentID, schoolID, amount, credit, classID, termID, (DbTransaction)null);
        }

        public void Insert(DbTransaction transaction) {
            // Sends this object's current property values, so they must be filled in before the
            // call.
            this.Insert(this.StudentID, this.SchoolID, this.Amount, this.Credit, this.ClassID, this.TermID, transaction);
        }

        public void Insert() {
            this.Insert((DbTransaction)null);
        }

        public static void Update(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID, DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@studentID"].Value = (object)studentID ?? System.DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
            dbCommand.Parameters["@amount"].Value = (object)amount ?? System.DBNull.Value;
            dbCommand.Parameters["@credit"].Value = (object)credit ?? System.DBNull.Value;
            dbCommand.Parameters["@classID"].Value = (object)classID ?? System.DBNull.Value;
            dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;

            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID) {
            BalanceForward.Update(studentID, schoolID, amount, credit, classID, termID, (DbTransaction)null);
        }

        /// <summary>
        /// Forwards to the instance Update, so balanceForward must not be null.
        /// </summary>
        public static void Update(BalanceForward balanceForward) {
            balanceForward.Update();
        }

        public static void Update(BalanceForward balanceForward, DbTransaction transaction) {
            balanceForward.Update(transaction);
        }

        /// <summary>
        /// Writes this object through a data-adapter update instead of assigning parameter values
        /// directly. The row built by MapTo supplies the values, and the parameters pick them up
        /// through their SourceColumn.
        /// </summary>
        public void Update(DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // SourceColumn ties each discovered parameter to the column of the same value in the
            // MapTo row, which is how UpdateDataSet fills the parameters for that row.
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@amount"].SourceColumn = "Amount";
            dbCommand.Parameters["@credit"].SourceColumn = "Credit";
            dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";

            DataSet ds = new DataSet();
            this.MapTo(ds);
            // AcceptChanges moves the newly added row to Unchanged, which SetModified requires.
            // SetModified then marks it Modified so UpdateDataSet runs the update command for it.
            // Left in the Added state, the row would go to the insert command, which is null here.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // Insert and delete commands are passed as null because the only row is Modified, so
            // only the update command runs; UpdateBehavior.Standard is given only on the call
            // without a transaction.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        public void Update() {
            this.Update((DbTransaction)null);
        }

        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string studentID, string schoolID, DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
            if (transaction != null) {
                database.ExecuteNonQuery(dbCommand, transaction);
            } else {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string studentID, string schoolID) {
            BalanceForward.Delete(studentID, schoolID, (DbTransaction)null);
        }

        /// <summary>
        /// Deletes by this object's StudentID and SchoolID, so both must be set; the other
        /// properties are not sent.
        /// </summary>
        public void Delete(DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.StudentID, this.SchoolID);
            if (transaction != null) {
                database.ExecuteNonQuery(dbCommand, transaction);
            } else {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        public void Delete() {
            this.Delete((DbTransaction)null);
        }

        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static BalanceForward[] Search(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].BalanceForward_SEARCH";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, amount, credit, classID, termID);
            DataSet ds = database.ExecuteDataSet(dbCommand);
            // The result table is renamed because MapFrom(DataSet) looks up its rows under
            // TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return BalanceForward.MapFrom(ds);
        }

        public static BalanceForward[] Search(BalanceForward searchObject) {
            // Uses every property of searchObject as a criterion, so searchObject must not be
            // null.
            return BalanceForward.Search(searchObject.StudentID, searchObject.SchoolID, searchObject.Amount, searchObject.Credit, searchObject.ClassID, searchObject.TermID);
        }

        /// <summary>
        /// Marked as the default select method for data-bound controls; it passes null for all six
        /// criteria.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static BalanceForward[] Search() {
            return BalanceForward.Search(null, null, null, null, null, null);
        }

        // Holds the name for the table
        private static readonly string TABLE_NAME = "[myfinance].[BalanceForward]";
    }
}
