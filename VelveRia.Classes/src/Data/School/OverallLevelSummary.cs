using System;
using System.Data;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Collections.Generic;

//Enterprise Library Using Statements
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data.SqlClient;

namespace VelveRia.Classes.Data.School
{
    #region OverallLevelSummary Class

    /// <summary> 
    /// The OverallLevelSummary business object class.
    /// </summary>
    [Serializable()]
    [System.ComponentModel.DataObject]
    public class OverallLevelSummary
    {

        #region Properties

        /// <summary>
        /// Each instance mirrors one row of [velveria].[OverallLevelSummary]. SchoolID, StudentID
        /// and TermID together form the key that Get and Delete send to the procedures.
        /// </summary>
        private string _schoolID;
        /// <summary>
        /// Gets or sets the _schoolID property.
        /// </summary>
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        private string _studentID;
        /// <summary>
        /// Gets or sets the _studentID property.
        /// </summary>
        public string StudentID
        {
            get { return _studentID; }
            set { _studentID = value; }
        }

        private string _termID;
        /// <summary>
        /// Gets or sets the _termID property.
        /// </summary>
        public string TermID
        {
            get { return _termID; }
            set { _termID = value; }
        }

        private string _classID;
        /// <summary>
        /// Gets or sets the _classID property.
        /// </summary>
        public string ClassID
        {
            get { return _classID; }
            set { _classID = value; }
        }

        /// <summary>
        /// Null stands for a database NULL. MapTo turns it into DBNull.Value, and MapFrom turns
        /// DBNull.Value back into null.
        /// </summary>
        private double? _totalMarks;
        /// <summary>
        /// Gets or sets the _totalMarks property.
        /// </summary>
        public double? TotalMarks
        {
            get { return _totalMarks; }
            set { _totalMarks = value; }
        }

        /// <summary>
        /// Positions are kept as text, so sorting compares characters: "10" sorts before "9".
        /// </summary>
        private string _overallClassPos;
        /// <summary>
        /// Gets or sets the _overallClassPos property.
        /// </summary>
        public string OverallClassPos
        {
            get { return _overallClassPos; }
            set { _overallClassPos = value; }
        }

        private string _overallLevelPos;
        /// <summary>
        /// Gets or sets the _overallLevelPos property.
        /// </summary>
        public string OverallLevelPos
        {
            get { return _overallLevelPos; }
            set { _overallLevelPos = value; }
        }

        private string _catID;
        /// <summary>
        /// Gets or sets the _catID property.
        /// </summary>
        public string CatID
        {
            get { return _catID; }
            set { _catID = value; }
        }

        #endregion

        #region Mapping Methods

        /// <summary>
        /// Maps this instance to the specified DataSet.
        /// </summary>
        /// <param name="ds">The DataSet.</param>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
            {
                ds = new DataSet();
            }

            // Pass a new, empty DataSet. If it already holds a table named TABLE_NAME, Tables.Add
            // or the column adds below throw DuplicateNameException.
            if (ds.Tables["TABLE_NAME"] == null)
            {
                ds.Tables.Add(TABLE_NAME);
            }

            // These column names must equal the SourceColumn values set in Update(DbTransaction).
            // TotalMarks is the only column that is not a string.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("TotalMarks", typeof(double));
            ds.Tables[TABLE_NAME].Columns.Add("OverallClassPos", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("OverallLevelPos", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("CatID", typeof(string));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // Null properties are stored as DBNull.Value, which is the DataRow form of a database
            // NULL.
            if (SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;

            if (StudentID == null)
                dr["StudentID"] = DBNull.Value;
            else
                dr["StudentID"] = StudentID;

            if (TermID == null)
                dr["TermID"] = DBNull.Value;
            else
                dr["TermID"] = TermID;

            if (ClassID == null)
                dr["ClassID"] = DBNull.Value;
            else
                dr["ClassID"] = ClassID;

            if (TotalMarks == null)
                dr["TotalMarks"] = DBNull.Value;
            else
                dr["TotalMarks"] = TotalMarks;

            if (OverallClassPos == null)
                dr["OverallClassPos"] = DBNull.Value;
            else
                dr["OverallClassPos"] = OverallClassPos;

            if (OverallLevelPos == null)
                dr["OverallLevelPos"] = DBNull.Value;
            else
                dr["OverallLevelPos"] = OverallLevelPos;

            if (CatID == null)
                dr["CatID"] = DBNull.Value;
            else
                dr["CatID"] = CatID;


            // Rows.Add gives the row the state Added. Update(DbTransaction) changes that state
            // before the adapter runs.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Maps the specified dr.
        /// </summary>
        /// <param name="dr">The DataRow.</param>
        protected void MapFrom(DataRow dr)
        {
            // The row must carry all eight columns under these names, or the indexer throws
            // ArgumentException.
            if (dr["SchoolID"] == DBNull.Value)
                SchoolID = null;
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);

            if (dr["StudentID"] == DBNull.Value)
                StudentID = null;
            else
                StudentID = Convert.ToString(dr["StudentID"]);

            if (dr["TermID"] == DBNull.Value)
                TermID = null;
            else
                TermID = Convert.ToString(dr["TermID"]);

            if (dr["ClassID"] == DBNull.Value)
                ClassID = null;
            else
                ClassID = Convert.ToString(dr["ClassID"]);

            if (dr["TotalMarks"] == DBNull.Value)
                TotalMarks = null;
            else
                TotalMarks = Convert.ToDouble(dr["TotalMarks"]);

            if (dr["OverallClassPos"] == DBNull.Value)
                OverallClassPos = null;
            else
                OverallClassPos = Convert.ToString(dr["OverallClassPos"]);

            if (dr["OverallLevelPos"] == DBNull.Value)
                OverallLevelPos = null;
            else
                OverallLevelPos = Convert.ToString(dr["OverallLevelPos"]);

            if (dr["CatID"] == DBNull.Value)
                CatID = null;
            else
                CatID = Convert.ToString(dr["CatID"]);
        }

        /// <summary>
        /// Maps the specified ds.
        /// </summary>
        /// <param name="ds">The ds.</param>
        /// <returns></returns>
        public static OverallLevelSummary[] MapFrom(DataSet ds)
        {
            // Builds one object per row of the table named TABLE_NAME. Callers rename the result
            // table to that name first, as Search does.
            List<OverallLevelSummary> itemList = new List<OverallLevelSummary>();

            if (ds == null)
                throw (new ApplicationException("Cannot map to dataset null."));

            // A table with no rows gives an empty array, not an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
            {
                return itemList.ToArray();
            }

            if (ds.Tables[TABLE_NAME] == null)
                throw (new ApplicationException("Cannot find table [velveria].[OverallLevelSummary] in DataSet."));

            if (!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
                throw (new ApplicationException("Table [velveria].[OverallLevelSummary] is empty."));

            // The array keeps the row order returned by the procedure.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                OverallLevelSummary item = new OverallLevelSummary();
                item.MapFrom(dr);
                itemList.Add(item);
            }

            return itemList.ToArray();
        }
        #endregion

        #region Get Methods

        /// <summary>
        /// Gets an instance of this object.
        /// </summary>
        /// <param name="schoolID">The schoolID.</param>
        /// <param name="studentID">The studentID.</param>
        /// <param name="termID">The termID.</param>
        /// <returns>An instance of this object.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static OverallLevelSummary Get(string schoolID, string studentID, string termID)
        {
            // Reads one summary by its three-part key. It throws ApplicationException when no row
            // comes back.
            DataSet ds = null;
            // Each call asks DatabaseFactory for the default configured database.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_SELECT";
            // Values are bound to the procedure's parameters by position, so the argument order
            // must match the procedure's declaration.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID);
            ds = database.ExecuteDataSet(dbCommand);

            // Only an empty result counts as a failure. When several rows come back, only the
            // first is mapped.
            if (ds != null && ds.Tables[0].Rows.Count > 0)
            {
            }
            else
            {
                // The keys are joined with no separator: "S1", "P7" and "T2" give "ID:S1P7T2".
                throw new ApplicationException("Could not get OverallLevelSummary ID:" + schoolID.ToString() + studentID.ToString() + termID.ToString() + " from Database.");
            }

            // Gives the result table the same name that the mapping methods use for this type.
            ds.Tables[0].TableName = TABLE_NAME;

            OverallLevelSummary item = new OverallLevelSummary();
            item.MapFrom(ds.Tables[0].Rows[0]);
            return item;
        }

        #endregion

        #region Insert Methods

        /// <summary>
        /// Inserts a new instance of this object.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="classID">The _classID.</param>
        /// <param name="totalMarks">The _totalMarks.</param>
        /// <param name="overallClassPos">The _overallClassPos.</param>
        /// <param name="overallLevelPos">The _overallLevelPos.</param>
        /// <param name="catID">The _catID.</param>
        /// <param name="transaction">The transaction.</param>
        public void Insert(
			 string schoolID
			,string studentID
			,string termID
			,string classID
			,Nullable<double> totalMarks
			,string overallClassPos
			,string overallLevelPos
			,string catID
            , DbTransaction transaction)
        {
            // The transaction overload does the work; the other Insert overloads all forward to
            // it.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_INSERT";
            // Values are bound by position, so this argument order must follow the procedure's
            // parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, classID, totalMarks, overallClassPos, overallLevelPos, catID);

            // With a transaction, the command runs on that transaction's connection, and the
            // caller commits or rolls back. Without one, it runs on its own connection. The scalar
            // result is discarded.
            if (transaction != null)
                database.ExecuteScalar(dbCommand, transaction);
            else
                database.ExecuteScalar(dbCommand);
        }

        /// <summary>
        /// Inserts a new instance of this object.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="classID">The _classID.</param>
        /// <param name="totalMarks">The _totalMarks.</param>
        /// <param name="overallClassPos">The _overallClassPos.</param>
        /// <param name="overallLevelPos">The _overallLevelPos.</param>
        /// <param name="catID">The _catID.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(
			 string schoolID
			,string studentID
			,string termID
			,string classID
			,Nullable<double> totalMarks
			,string overallClassPos
			,string overallLevelPos
			,string catID)
        {
            // Forwards a null transaction, so the insert runs on its own connection.
            this.Insert(schoolID, studentID, termID, classID, totalMarks, overallClassPos, overallLevelPos, catID, null);
        }

        /// <summary>
        /// Insert the item into the database using the ADO.NET transaction passed in.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Insert(DbTransaction transaction)
        {
            // Sends this instance's current property values.
            this.Insert(this.SchoolID, this.StudentID, this.TermID, this.ClassID, this.TotalMarks, this.OverallClassPos, this.OverallLevelPos, this.CatID, transaction);
        }

        /// <summary>
        /// Insert the item into the database.
        /// </summary>
        public void Insert()
        {
            this.Insert(null);
        }
        #endregion

        #region Update Methods

        /// <summary>
        /// Updates the specified instance.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="classID">The _classID.</param>
        /// <param name="totalMarks">The _totalMarks.</param>
        /// <param name="overallClassPos">The _overallClassPos.</param>
        /// <param name="overallLevelPos">The _overallLevelPos.</param>
        /// <param name="catID">The _catID.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(
			 string schoolID
			,string studentID
			,string termID
			,string classID
			,Nullable<double> totalMarks
			,string overallClassPos
			,string overallLevelPos
			,string catID
            , DbTransaction transaction)
        {
            // Writes the given values directly to the parameters, without building a DataSet.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            // DiscoverParameters asks the database for the procedure's parameters, which adds a
            // round trip. The names below must match the procedure's exactly, or the indexer
            // throws.
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@studentID"].Value = studentID;
            dbCommand.Parameters["@termID"].Value = termID;
            dbCommand.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
            // A null argument is stored as DBNull.Value, so the procedure receives NULL.
            dbCommand.Parameters["@totalMarks"].Value = (object)totalMarks ?? DBNull.Value;
            dbCommand.Parameters["@overallClassPos"].Value = (object)overallClassPos ?? DBNull.Value;
            dbCommand.Parameters["@overallLevelPos"].Value = (object)overallLevelPos ?? DBNull.Value;
            dbCommand.Parameters["@catID"].Value = (object)catID ?? DBNull.Value;

            if (transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);
            else
                database.ExecuteNonQuery(dbCommand);
        }

        /// <summary>
        /// Updates the specified instance.
		/// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="classID">The _classID.</param>
        /// <param name="totalMarks">The _totalMarks.</param>
        /// <param name="overallClassPos">The _overallClassPos.</param>
        /// <param name="overallLevelPos">The _overallLevelPos.</param>
        /// <param name="catID">The _catID.</param>
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(
			 string schoolID
			,string studentID
			,string termID
			,string classID
			,Nullable<double> totalMarks
			,string overallClassPos
			,string overallLevelPos
			,string catID)
        {
           Update(schoolID, studentID, termID, classID, totalMarks, overallClassPos, overallLevelPos, catID, null);
        }

        /// <summary>
        /// Updates the specified overall level summary.
        /// </summary>
        /// <param name="overallLevelSummary">The overall level summary.</param>
        public static void Update(OverallLevelSummary overallLevelSummary)
        {
            // A null argument throws NullReferenceException here.
            overallLevelSummary.Update();
        }

        /// <summary>
        /// Updates the specified overall level summary.
        /// </summary>
        /// <param name="overallLevelSummary">The overall level summary.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(OverallLevelSummary overallLevelSummary, DbTransaction transaction)
        {
            overallLevelSummary.Update(transaction);
        }

        /// <summary>
        /// Update the item in the database using an ADO.NET transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Update(DbTransaction transaction)
        {
            // Sends this instance through a data adapter as a single modified row.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // SourceColumn binds each parameter to the MapTo column of the same name. The adapter
            // reads the value from that column of the row.
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@termID"].SourceColumn = "TermID";
            dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
            dbCommand.Parameters["@totalMarks"].SourceColumn = "TotalMarks";
            dbCommand.Parameters["@overallClassPos"].SourceColumn = "OverallClassPos";
            dbCommand.Parameters["@overallLevelPos"].SourceColumn = "OverallLevelPos";
            dbCommand.Parameters["@catID"].SourceColumn = "CatID";

            // MapTo fills a one-row DataSet from the current properties. Nulls become DBNull, so
            // they reach the procedure as NULL.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // AcceptChanges turns the Added row into Unchanged, because SetModified throws
            // InvalidOperationException on an Added row. As Modified, the row makes the adapter
            // run only the update command. As Added, it would need the insert command, which is
            // passed as null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // The insert and delete commands are null because only a Modified row is sent.
            // UpdateBehavior.Standard stops at the first failing row, and here there is only one.
            if (transaction != null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
        }

        /// <summary>
        /// Update the item in the database.
        /// </summary>
        public void Update()
        {
            this.Update( null);
        }

        #endregion

        #region Delete Methods

        /// <summary>
        /// Deletes an instance of this class.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="transaction">The transaction.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(
			 string schoolID
			,string studentID
			,string termID
            , DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_DELETE";
            // The three keys are bound by position and must follow the procedure's parameter
            // order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Deletes an instance of this class.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(
			 string schoolID
			,string studentID
			,string termID)
        {
            OverallLevelSummary.Delete(schoolID, studentID, termID, null);
        }

        /// <summary>
        /// Delete this instance from the database using ADO.NET transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_DELETE";
            // Only this instance's key properties are sent; the other fields play no part in the
            // delete.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.SchoolID, this.StudentID, this.TermID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Delete this instance from the database.
        /// </summary>
        public void Delete()
        {
            this.Delete(null);
        }
        #endregion

        #region Search Methods

        /// <summary>
        /// Allows you to search for instances, by specifying the search parameters.
        /// </summary>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="studentID">The _studentID.</param>
        /// <param name="termID">The _termID.</param>
        /// <param name="classID">The _classID.</param>
        /// <param name="totalMarks">The _totalMarks.</param>
        /// <param name="overallClassPos">The _overallClassPos.</param>
        /// <param name="overallLevelPos">The _overallLevelPos.</param>
        /// <param name="catID">The _catID.</param>
        /// <returns>An array of results.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static OverallLevelSummary[] Search(
			 string schoolID
			,string studentID
			,string termID
			,string classID
			,Nullable<double> totalMarks
			,string overallClassPos
			,string overallLevelPos
			,string catID)
        {
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].OverallLevelSummary_SEARCH";
            // All eight criteria are bound by position. A criterion left unset is passed as null.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, termID, classID, totalMarks, overallClassPos, overallLevelPos, catID);
            ds = database.ExecuteDataSet(dbCommand);

            // MapFrom(DataSet) finds the table by TABLE_NAME, so the first result table must carry
            // that name before mapping.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Allows you to search for instances, by specifying a search object.
        /// </summary>
        /// <param name="searchObject">The search object.</param>
        /// <returns>An array of results.</returns>
        public static OverallLevelSummary[] Search(OverallLevelSummary searchObject)
        {
            // A null searchObject throws NullReferenceException here.
            return OverallLevelSummary.Search(
				 searchObject.SchoolID
				,searchObject.StudentID
				,searchObject.TermID
				,searchObject.ClassID
				,searchObject.TotalMarks
				,searchObject.OverallClassPos
				,searchObject.OverallLevelPos
				,searchObject.CatID);
        }

        /// <summary>
        /// Allows you to search for instances, but returns them all unfiltered.
        /// </summary>
        /// <returns>An array of results.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static OverallLevelSummary[] Search()
        {
            // The explicit nulls restate the defaults of a new object, so every criterion reaches
            // the procedure as null.
            OverallLevelSummary searchObject = new OverallLevelSummary();
            searchObject.SchoolID = null;
            searchObject.StudentID = null;
            searchObject.TermID = null;
            searchObject.ClassID = null;
            searchObject.TotalMarks = null;
            searchObject.OverallClassPos = null;
            searchObject.OverallLevelPos = null;
            searchObject.CatID = null;

            return OverallLevelSummary.Search(searchObject);
        }
        #endregion

        /// <summary>
        /// Used as the name of the in-memory DataTable by MapTo, MapFrom and UpdateDataSet, and in
        /// the exception messages.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[OverallLevelSummary]";
    }
    #endregion
}
