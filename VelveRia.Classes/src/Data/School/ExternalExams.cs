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
    #region ExternalExams Class

    /// <summary> 
    /// The ExternalExams business object class.
    /// </summary>
    [Serializable()]
    [System.ComponentModel.DataObject]
    public class ExternalExams
    {

        #region Properties

        /// <summary>
        /// Each instance mirrors one row of [velveria].[ExternalExams]. ExamID and SchoolID
        /// together form the key that Get and Delete send to the procedures.
        /// </summary>
        private string _examID;
        /// <summary>
        /// Gets or sets the _examID property.
        /// </summary>
        public string ExamID
        {
            get { return _examID; }
            set { _examID = value; }
        }

        private string _schoolID;
        /// <summary>
        /// Gets or sets the _schoolID property.
        /// </summary>
        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        private string _examName;
        /// <summary>
        /// Gets or sets the _examName property.
        /// </summary>
        public string ExamName
        {
            get { return _examName; }
            set { _examName = value; }
        }

        private string _organisedBy;
        /// <summary>
        /// Gets or sets the _organisedBy property.
        /// </summary>
        public string OrganisedBy
        {
            get { return _organisedBy; }
            set { _organisedBy = value; }
        }

        /// <summary>
        /// Null stands for a database NULL. MapTo turns it into DBNull.Value, and MapFrom turns
        /// DBNull.Value back into null.
        /// </summary>
        private string _notes;
        /// <summary>
        /// Gets or sets the _notes property.
        /// </summary>
        public string Notes
        {
            get { return _notes; }
            set { _notes = value; }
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
            // All five columns are strings.
            ds.Tables[TABLE_NAME].Columns.Add("ExamID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ExamName", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("OrganisedBy", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("Notes", typeof(string));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // Null properties are stored as DBNull.Value, which is the DataRow form of a database
            // NULL.
            if (ExamID == null)
                dr["ExamID"] = DBNull.Value;
            else
                dr["ExamID"] = ExamID;

            if (SchoolID == null)
                dr["SchoolID"] = DBNull.Value;
            else
                dr["SchoolID"] = SchoolID;

            if (ExamName == null)
                dr["ExamName"] = DBNull.Value;
            else
                dr["ExamName"] = ExamName;

            if (OrganisedBy == null)
                dr["OrganisedBy"] = DBNull.Value;
            else
                dr["OrganisedBy"] = OrganisedBy;

            if (Notes == null)
                dr["Notes"] = DBNull.Value;
            else
                dr["Notes"] = Notes;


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
            // The row must carry all five columns under these names, or the indexer throws
            // ArgumentException.
            if (dr["ExamID"] == DBNull.Value)
                ExamID = null;
            else
                ExamID = Convert.ToString(dr["ExamID"]);

            if (dr["SchoolID"] == DBNull.Value)
                SchoolID = null;
            else
                SchoolID = Convert.ToString(dr["SchoolID"]);

            if (dr["ExamName"] == DBNull.Value)
                ExamName = null;
            else
                ExamName = Convert.ToString(dr["ExamName"]);

            if (dr["OrganisedBy"] == DBNull.Value)
                OrganisedBy = null;
            else
                OrganisedBy = Convert.ToString(dr["OrganisedBy"]);

            if (dr["Notes"] == DBNull.Value)
                Notes = null;
            else
                Notes = Convert.ToString(dr["Notes"]);
        }

        /// <summary>
        /// Maps the specified ds.
        /// </summary>
        /// <param name="ds">The ds.</param>
        /// <returns></returns>
        public static ExternalExams[] MapFrom(DataSet ds)
        {
            // Builds one object per row of the table named TABLE_NAME. Callers rename the result
            // table to that name first, as Search does.
            List<ExternalExams> itemList = new List<ExternalExams>();

            if (ds == null)
                throw (new ApplicationException("Cannot map to dataset null."));

            // A table with no rows gives an empty array, not an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
            {
                return itemList.ToArray();
            }

            if (ds.Tables[TABLE_NAME] == null)
                throw (new ApplicationException("Cannot find table [velveria].[ExternalExams] in DataSet."));

            if (!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
                throw (new ApplicationException("Table [velveria].[ExternalExams] is empty."));

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                ExternalExams item = new ExternalExams();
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
        /// <param name="examID">The examID.</param>
        /// <param name="schoolID">The schoolID.</param>
        /// <returns>An instance of this object.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ExternalExams Get(string examID, string schoolID)
        {
            // Reads one exam by its two-part key. It throws ApplicationException when no row comes
            // back.
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_SELECT";
            // Values are bound to the procedure's parameters by position, so the argument order
            // must match the procedure's declaration.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, examID, schoolID);
            ds = database.ExecuteDataSet(dbCommand);

            // Only an empty result counts as a failure. When several rows come back, only the
            // first is mapped.
            if (ds != null && ds.Tables[0].Rows.Count > 0)
            {
            }
            else
            {
                // The keys are joined with no separator: "E3" and "S1" give "ID:E3S1".
                throw new ApplicationException("Could not get ExternalExams ID:" + examID.ToString() + schoolID.ToString() + " from Database.");
            }

            ds.Tables[0].TableName = TABLE_NAME;

            ExternalExams item = new ExternalExams();
            item.MapFrom(ds.Tables[0].Rows[0]);
            return item;
        }

        #endregion

        #region Insert Methods

        /// <summary>
        /// Inserts a new instance of this object.
        /// </summary>
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="examName">The _examName.</param>
        /// <param name="organisedBy">The _organisedBy.</param>
        /// <param name="notes">The _notes.</param>
        /// <param name="transaction">The transaction.</param>
        public void Insert(
			 string examID
			,string schoolID
			,string examName
			,string organisedBy
			,string notes
            , DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_INSERT";
            // Values are bound by position, so this argument order must follow the procedure's
            // parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, examID, schoolID, examName, organisedBy, notes);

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
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="examName">The _examName.</param>
        /// <param name="organisedBy">The _organisedBy.</param>
        /// <param name="notes">The _notes.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(
			 string examID
			,string schoolID
			,string examName
			,string organisedBy
			,string notes)
        {
            // Forwards a null transaction, so the insert runs on its own connection.
            this.Insert(examID, schoolID, examName, organisedBy, notes, null);
        }

        /// <summary>
        /// Insert the item into the database using the ADO.NET transaction passed in.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Insert(DbTransaction transaction)
        {
            this.Insert(this.ExamID, this.SchoolID, this.ExamName, this.OrganisedBy, this.Notes, transaction);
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
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="examName">The _examName.</param>
        /// <param name="organisedBy">The _organisedBy.</param>
        /// <param name="notes">The _notes.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(
			 string examID
			,string schoolID
			,string examName
			,string organisedBy
			,string notes
            , DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            // DiscoverParameters asks the database for the procedure's parameters, which adds a
            // round trip. The names below must match the procedure's exactly, or the indexer
            // throws.
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@examID"].Value = (object)examID ?? DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@examName"].Value = (object)examName ?? DBNull.Value;
            dbCommand.Parameters["@organisedBy"].Value = (object)organisedBy ?? DBNull.Value;
            // A null argument is stored as DBNull.Value, so SqlClient sends it as NULL rather
            // than omitting the parameter.
            dbCommand.Parameters["@notes"].Value = (object)notes ?? DBNull.Value;

            if (transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);
            else
                database.ExecuteNonQuery(dbCommand);
        }

        /// <summary>
        /// Updates the specified instance.
		/// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="examName">The _examName.</param>
        /// <param name="organisedBy">The _organisedBy.</param>
        /// <param name="notes">The _notes.</param>
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(
			 string examID
			,string schoolID
			,string examName
			,string organisedBy
			,string notes)
        {
           Update(examID, schoolID, examName, organisedBy, notes, null);
        }

        /// <summary>
        /// Updates the specified external exams.
        /// </summary>
        /// <param name="externalExams">The external exams.</param>
        public static void Update(ExternalExams externalExams)
        {
            // A null argument throws NullReferenceException here.
            externalExams.Update();
        }

        /// <summary>
        /// Updates the specified external exams.
        /// </summary>
        /// <param name="externalExams">The external exams.</param>
        /// <param name="transaction">The transaction.</param>
        public static void Update(ExternalExams externalExams, DbTransaction transaction)
        {
            externalExams.Update(transaction);
        }

        /// <summary>
        /// Update the item in the database using an ADO.NET transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Update(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // SourceColumn binds each parameter to the MapTo column of the same name. The adapter
            // reads the value from that column of the row.
            dbCommand.Parameters["@examID"].SourceColumn = "ExamID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@examName"].SourceColumn = "ExamName";
            dbCommand.Parameters["@organisedBy"].SourceColumn = "OrganisedBy";
            dbCommand.Parameters["@notes"].SourceColumn = "Notes";

            // MapTo fills a one-row DataSet from the current properties. Nulls become DBNull, so
            // they reach the procedure as NULL.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // AcceptChanges turns the Added row into Unchanged, because SetModified throws
            // InvalidOperationException on an Added row. As Modified, the row makes the adapter
            // run only the update command.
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
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="transaction">The transaction.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(
			 string examID
			,string schoolID
            , DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_DELETE";
            // The two keys are bound by position and must follow the procedure's parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, examID, schoolID);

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
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(
			 string examID
			,string schoolID)
        {
            ExternalExams.Delete(examID, schoolID, null);
        }

        /// <summary>
        /// Delete this instance from the database using ADO.NET transaction.
        /// </summary>
        /// <param name="transaction">The transaction.</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_DELETE";
            // Only ExamID and SchoolID are sent; the other fields play no part in the delete.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.ExamID, this.SchoolID);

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
        /// <param name="examID">The _examID.</param>
        /// <param name="schoolID">The _schoolID.</param>
        /// <param name="examName">The _examName.</param>
        /// <param name="organisedBy">The _organisedBy.</param>
        /// <param name="notes">The _notes.</param>
        /// <returns>An array of results.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static ExternalExams[] Search(
			 string examID
			,string schoolID
			,string examName
			,string organisedBy
			,string notes)
        {
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ExternalExams_SEARCH";
            // All five criteria are bound by position. A criterion left unset is passed as null.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, examID, schoolID, examName, organisedBy, notes);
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
        public static ExternalExams[] Search(ExternalExams searchObject)
        {
            // A null searchObject throws NullReferenceException here.
            return ExternalExams.Search(
				 searchObject.ExamID
				,searchObject.SchoolID
				,searchObject.ExamName
				,searchObject.OrganisedBy
				,searchObject.Notes);
        }

        /// <summary>
        /// Allows you to search for instances, but returns them all unfiltered.
        /// </summary>
        /// <returns>An array of results.</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static ExternalExams[] Search()
        {
            // The explicit nulls restate the defaults of a new object, so every criterion reaches
            // the procedure as null.
            ExternalExams searchObject = new ExternalExams();
            searchObject.ExamID = null;
            searchObject.SchoolID = null;
            searchObject.ExamName = null;
            searchObject.OrganisedBy = null;
            searchObject.Notes = null;

            return ExternalExams.Search(searchObject);
        }
        #endregion

        /// <summary>
        /// Used as the name of the in-memory DataTable by MapTo, MapFrom and UpdateDataSet, and in
        /// the exception messages.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ExternalExams]";
    }
    #endregion
}
