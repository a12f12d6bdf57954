using System;
using System.Data;
using System.Data.Common;
using System.Web;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Summary description for DisciplineSubjects
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObjectAttribute()]
    public class DisciplineSubjects
    {
        #region Constants

        /// <summary>
        /// Also used as the DataTable name that MapTo builds and as the source table name for
        /// UpdateDataSet, so these must stay in step.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[DisciplineSubjects]";

        #endregion

        #region Private Variables

        private string _schoolID;
        private string _disciplineID;
        private string _subjectID;

        #endregion

        #region Public Properties

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }

        public string DisciplineID
        {
            get { return _disciplineID; }
            set { _disciplineID = value; }
        }

        public string SubjectID
        {
            get { return _subjectID; }
            set { _subjectID = value; }
        }

        #endregion

        #region Constructor

        public DisciplineSubjects()
        {

        }

        #endregion

        #region Mappings

        /// <summary>
        /// Builds a one-row table from the current property values. Update(DbTransaction) depends
        /// on this row being Rows[0] of the first table.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // Columns are added on every call, so each call needs a fresh DataSet. A repeated
            // column name throws DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("DisciplineID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("SubjectID", typeof(System.String));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // Null properties become DBNull.Value so that the procedure receives SQL NULL.
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (DisciplineID == null) dr["DisciplineID"] = DBNull.Value; else dr["DisciplineID"] = DisciplineID;
            if (SubjectID == null) dr["SubjectID"] = DBNull.Value; else dr["SubjectID"] = SubjectID;

            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// The row must contain all three columns. A missing column throws ArgumentException.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["SchoolID"] == System.DBNull.Value) SchoolID = null; else SchoolID = Convert.ToString(dr["SchoolID"]);
            if (dr["DisciplineID"] == System.DBNull.Value) DisciplineID = null; else DisciplineID = Convert.ToString(dr["DisciplineID"]);
            if (dr["SubjectID"] == System.DBNull.Value) SubjectID = null; else SubjectID = Convert.ToString(dr["SubjectID"]);
        }

        /// <summary>
        /// Maps a dataset rows to a list of DisciplineSubjects objects.
        /// </summary>
        /// <param name="ds">The DataSet containing the groups.</param>
        /// <returns>An array of DisciplineSubjects objects.</returns>
        public static DisciplineSubjects[] MapFrom(DataSet ds)
        {
            System.Collections.Generic.List<DisciplineSubjects> DisciplineSubjectsList = new System.Collections.Generic.List<DisciplineSubjects>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return DisciplineSubjectsList.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                DisciplineSubjects disciplineSubjects = new DisciplineSubjects();
                disciplineSubjects.MapFrom(dr);
                DisciplineSubjectsList.Add(disciplineSubjects);
            }

            return DisciplineSubjectsList.ToArray();
        }

        #endregion

        #region Get DisciplineSubjects

        /// <summary>
        /// Fetches details of the specified DisciplineSubjects from the Database.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        /// <returns>DisciplineSubjects object, initialised to match the database record</returns>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static DisciplineSubjects Get(String schoolID, String disciplineID, String subjectID)
        {
            DataSet ds;
            Database database;
            string storedProc;
            DbCommand cmd;

            DisciplineSubjects disciplineSubjects = new DisciplineSubjects();

            database = DatabaseFactory.CreateDatabase();

            storedProc = "[velveria].DisciplineSubjects_SELECT";

            // Values are bound by position, so this order must match the procedure's parameter
            // order.
            cmd = database.GetStoredProcCommand(storedProc, new object[] { schoolID, disciplineID, subjectID });
            ds = database.ExecuteDataSet(cmd);

            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get DisciplineSubjects ID:" + schoolID.ToString() + disciplineID.ToString() + subjectID.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;

            disciplineSubjects.MapFrom(ds.Tables[0].Rows[0]);
            return disciplineSubjects;
        }

        #endregion

        #region Insert

        /// <summary>
        /// Creates a record for a current instance of a DisciplineSubjects in the Database.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        /// <param name="transaction">Database transaction variable</param>
        public void Insert(String schoolID, String disciplineID, String subjectID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].DisciplineSubjects_INSERT";

            DbCommand cmd = database.GetStoredProcCommand(storedProc, 
                new object[] {   schoolID, disciplineID, subjectID });
            // A null transaction runs alone. Otherwise the command joins the caller's transaction,
            // which the caller must commit or roll back.
            if (transaction == null)
                database.ExecuteScalar(cmd);
            else
                database.ExecuteScalar(cmd, transaction);
        }

        /// <summary>
        /// Creates a record for current instance of a DisciplineSubjects in the Database.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(String schoolID, String disciplineID, String subjectID)
        {
            this.Insert(schoolID, disciplineID, subjectID, null);
        }

        /// <summary>
        /// Creates a record for current instance of a DisciplineSubjects in the Database.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Insert(DbTransaction transaction)
        {
            this.Insert(SchoolID, DisciplineID, SubjectID, transaction);
        }

        public void Insert()
        {
            this.Insert(null);
        }

        #endregion

        #region Update

        /// <summary>
        /// Update this DisciplineSubjects.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        /// <param name="transaction">Database transaction variable</param>
        public static void Update(String schoolID, String disciplineID, String subjectID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].DisciplineSubjects_UPDATE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc);
            database.DiscoverParameters(cmd);

            cmd.Parameters["@schoolID"].Value = schoolID;
            cmd.Parameters["@disciplineID"].Value = disciplineID;
            cmd.Parameters["@subjectID"].Value = subjectID;

            if (transaction == null)
                database.ExecuteNonQuery(cmd);
            else
                database.ExecuteNonQuery(cmd, transaction);
        }

        /// <summary>
        /// Update this DisciplineSubjects.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(String schoolID, String disciplineID, String subjectID)
        {
            Update(schoolID, disciplineID, subjectID, null);
        }

        public static void Update(DisciplineSubjects disciplineSubjects)
        {
            disciplineSubjects.Update();
        }

        public static void Update(DisciplineSubjects disciplineSubjects, DbTransaction transaction)
        {
            disciplineSubjects.Update(transaction);
        }

        /// <summary>
        /// Update this DisciplineSubjects.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].DisciplineSubjects_UPDATE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc);
            database.DiscoverParameters(cmd);

            // These SourceColumn names must match the column names MapTo adds.
            cmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
            cmd.Parameters["@disciplineID"].SourceColumn = "DisciplineID";
            cmd.Parameters["@subjectID"].SourceColumn = "SubjectID";

            ds = new DataSet();
            MapTo(ds);

            // AcceptChanges moves the added row to Unchanged, because SetModified throws on any
            // other state. Without it the row would stay Added and be routed to the null insert
            // command.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();

            // Null insert and delete commands are enough because the only row is Modified.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
        }

        public void Update()
        {
            this.Update(null);
        }

        #endregion

        #region Delete

        /// <summary>
        /// Deletes a record that represents this DisciplineSubjects from the database.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        /// <param name="transaction">Database transaction variable</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(String schoolID, String disciplineID, String subjectID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].DisciplineSubjects_DELETE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc, new object[] { schoolID, disciplineID, subjectID });

            if (transaction != null)
                database.ExecuteNonQuery(cmd, transaction);
            else
                database.ExecuteNonQuery(cmd);
        }


        /// <summary>
        /// Deletes a record that represents this DisciplineSubjects from the database.
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(String schoolID, String disciplineID, String subjectID)
        {
            Delete(schoolID, disciplineID, subjectID, null);
        }

        /// <summary>
        /// Deletes a record that represents this DisciplineSubjects from the database.
        /// </summary>
        /// <param name="transaction">Database transaction variable</param>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string storedProc = "[velveria].DisciplineSubjects_DELETE";

            DbCommand cmd = database.GetStoredProcCommand(storedProc, new object[] { this.SchoolID, this.DisciplineID, this.SubjectID });

            if (transaction != null)
            {
                database.ExecuteNonQuery(cmd, transaction);
            }
            else
            {
                database.ExecuteNonQuery(cmd);
            }
        }

       
        /// <summary>
        /// Deletes a record that represents this DisciplineSubjects from the database.
        /// Performed without a database transaction.
        /// </summary>
        public void Delete()
        {
            this.Delete(null);
        }

        #endregion

        #region Search

        /// <summary>
        /// Gets all the discipline subjects matching the given values
        /// </summary>
        /// <param name="schoolID">Refers to a school from the list of schools</param>
        /// <param name="disciplineID">Refers to a discipline of the course</param>
        /// <param name="subjectID">Refers to a subject</param>
        /// <returns>An array of DisciplineSubjects objects</returns>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]  
        public static DisciplineSubjects[] Search(String schoolID, String disciplineID, String subjectID)
        {
            DataSet ds;
            Database database = DatabaseFactory.CreateDatabase();

            String storedProc = "[velveria].DisciplineSubjects_SEARCH";

            DbCommand cmd = database.GetStoredProcCommand( storedProc,
                new object[] {   schoolID, disciplineID, subjectID });

            ds = database.ExecuteDataSet(cmd);
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// searchObject must not be null; its three properties are used as the criteria.
        /// </summary>
        public static DisciplineSubjects[] Search(DisciplineSubjects searchObject)
        {
            return Search( searchObject.SchoolID, searchObject.DisciplineID, searchObject.SubjectID);
        }

        /// <summary>
        /// The default select for data-bound controls. It passes every criterion as null.
        /// </summary>
        [System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]  
        public static DisciplineSubjects[] Search()
        {
            return Search( null, null, null); 
        }

        #endregion
    }
}
