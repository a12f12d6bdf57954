/*
 * Maps one row of the Course table to an object with three string properties, and moves it to and
 * from the database through stored procedures called via the Enterprise Library Database class.
 * Reads run a procedure with ExecuteDataSet, rename the first result table to TABLE_NAME and turn
 * its rows into Course objects with MapFrom. Inserts and deletes pass values to their procedure by
 * position. The static Update sets discovered parameters by name, while the instance Update builds
 * a one-row DataSet with MapTo and pushes it through UpdateDataSet. Every write has an overload
 * that takes a DbTransaction, and passing null runs the command without one.
 */
using System;
using System.Data;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// The DataObject attribute lets design-time data tools list this class. The DataObjectMethod
    /// attributes marked true below name the default Select, Insert, Update and Delete methods
    /// those tools pick.
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObject()]
    public class Course    {
        /// <summary>
        /// This is the name of the in-memory DataTable, not an SQL statement. Get and Search rename
        /// the first result table to it, MapFrom(DataSet) looks the table up by it, and
        /// UpdateDataSet is told to save the table of this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[Course]";
            
        private System.String _courseName;
        public System.String CourseName
        {
            get {return _courseName;}
            set {_courseName = value;}
        }
        
        //-------------------------------------------
        
        private System.String _courseID;
        /// <summary>
        /// CourseID and SchoolID together pick out a course in Get and Delete; CourseName is passed
        /// to neither.
        /// </summary>
        public System.String CourseID
        {
            get {return _courseID;}
            set {_courseID = value;}
        }
        
        //-------------------------------------------
        
        private System.String _schoolID;
        public System.String SchoolID
        {
            get {return _schoolID;}
            set {_schoolID = value;}
        }
        
        //-------------------------------------------        /// <summary>
        /// Maps this object to a dataset.        /// </summary>
        protected void MapTo(DataSet ds)        {
            // Adds three columns and one row holding the current property values, with a null
            // property stored as DBNull.Value. The column names must match the SourceColumn values
            // set in Update(DbTransaction). The columns are added without a check, so the given
            // table must not already have them, or Columns.Add throws DuplicateNameException.
            if (ds == null)                ds = new DataSet();
            if (ds.Tables[TABLE_NAME] == null)                ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("CourseName", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("CourseID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            if (CourseName == null)                                dr["CourseName"] = DBNull.Value;
            else dr["CourseName"] = CourseName;
            if (CourseID == null)                                dr["CourseID"] = DBNull.Value;
            else dr["CourseID"] = CourseID;
            if (SchoolID == null)                                dr["SchoolID"] = DBNull.Value;
            else dr["SchoolID"] = SchoolID;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }        /// <summary>
        /// Maps from a DataRow to a strongly typed Course.        /// </summary>
        protected void MapFrom(DataRow dr)        {
            // Each DBNull cell becomes a null property, and any other value goes through
            // Convert.ToString. The row must have columns named CourseName, CourseID and SchoolID,
            // or the indexer throws ArgumentException.
            CourseName = dr["CourseName"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["CourseName"]);
            CourseID = dr["CourseID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["CourseID"]);
            SchoolID = dr["SchoolID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["SchoolID"]);
        }        /// <summary>
        /// Maps from a DataSet to a collection of Course.        /// </summary>
        public static Course[] MapFrom(DataSet ds)        {
            // A table with zero rows yields an empty array rather than an exception. Otherwise
            // each row becomes a new Course in table order, so a three-row table gives a
            // three-element array.
            List<Course> l = new List<Course>();
            if (ds == null)                throw new ApplicationException("Cannot map to dataset null.");
            else if (ds.Tables[TABLE_NAME].Rows.Count == 0)                return l.ToArray();
            else if (ds.Tables[TABLE_NAME] == null)                throw new ApplicationException("Cannot find table [velveria].[Course] in DataSet.");
            else if (ds.Tables[TABLE_NAME].Rows.Count < 1)                throw new ApplicationException("Table [velveria].[Course] is empty.");

            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                Course c = new Course();
                c.MapFrom(dr);
                l.Add(c);
            }
            return l.ToArray();
        }/// <summary>
        /// Populates a Course with values from the database.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static Course Get(System.String courseID, System.String schoolID)        {
            // GetStoredProcCommand with values discovers the procedure's parameters and assigns
            // the values in order, so courseID must come before schoolID as in the procedure. Only
            // the first row of the first result table is mapped, and an empty result raises
            // ApplicationException.
            DataSet ds;            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_SELECT";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, courseID,schoolID);
            ds = db.ExecuteDataSet(dbCommand);

            if (ds == null || ds.Tables[0].Rows.Count == 0)                throw new ApplicationException("Could not get Course ID:" + courseID.ToString()+schoolID.ToString() + " from Database.");

            ds.Tables[0].TableName = Course.TABLE_NAME;

            Course course = new Course();
            course.MapFrom(ds.Tables[0].Rows[0]);
            return course;
        }

        //----------------------------------------------

        /// <summary>
        /// Saves a new Course.        /// </summary>
        public void Insert(string courseName, string courseID, string schoolID, System.Data.Common.DbTransaction transaction)
        {
            // Values reach the procedure by position in the order name, ID, school. This overload
            // reads only its arguments, never the instance's properties, and the ExecuteScalar
            // result is dropped.
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_INSERT";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, courseName,courseID,schoolID);
            if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(System.String courseName, System.String courseID, System.String schoolID)
      {
        Insert(courseName,courseID,schoolID,null);
      }

      /// <summary>
      /// Saves a new Course.      /// </summary>
        public void Insert(System.Data.Common.DbTransaction transaction)      {
            // Sends the instance's current property values; any property left unset goes as null.
            Insert(CourseName ,CourseID ,SchoolID , transaction);
        }      /// <summary>
      /// Saves a new Course.      /// </summary>
        public void Insert()      {
            Insert(null);
        }

        //------------------------------------------------

        /// <summary>
        /// Updates an existing Course.        /// Enough information is contained in the Course to ensure a safe update.        /// </summary>
        public static void Update(string courseName, string courseID, string schoolID, System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_UPDATE";
            // DiscoverParameters fills the command with the procedure's parameters so that the
            // lines below can set them by name. The names used must exist on the procedure, or the
            // collection indexer throws.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp);            db.DiscoverParameters(dbCommand);
            // A null argument is sent as DBNull.Value, which the provider passes to the procedure
            // as SQL NULL.
            dbCommand.Parameters["@courseName"].Value = courseName == null ? (object)DBNull.Value : courseName;
            dbCommand.Parameters["@courseID"].Value = courseID == null ? (object)DBNull.Value : courseID;
            dbCommand.Parameters["@schoolID"].Value = schoolID == null ? (object)DBNull.Value : schoolID;
            if (transaction == null) db.ExecuteNonQuery(dbCommand); else db.ExecuteNonQuery(dbCommand, transaction);
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(System.String courseName, System.String courseID, System.String schoolID)
        {
            Course.Update(courseName,courseID,schoolID,null);
        }

      /// <summary>
      /// Updates an existing Course.      /// Enough information is contained in the Course to ensure a safe update.      /// </summary>
        public static void Update(Course course)      {
            // The course must not be null. The work is done by the instance Update, with no
            // transaction.
            course.Update();
        }

      /// <summary>
      /// Updates an existing Course.      /// Enough information is contained in the Course to ensure a safe update.      /// </summary>
        public static void Update(Course course, System.Data.Common.DbTransaction transaction)      {
            course.Update(transaction);
        }

      /// <summary>
      /// Updates an existing Course.      /// Enough information is contained in the Course to ensure a safe update.      /// </summary>
        public void Update(System.Data.Common.DbTransaction transaction)      {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_UPDATE";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp);            db.DiscoverParameters(dbCommand);
            // SourceColumn ties each parameter to a column that MapTo creates, so UpdateDataSet
            // takes the value for the saved row from that column.
            dbCommand.Parameters["@courseName"].SourceColumn = "CourseName";
            dbCommand.Parameters["@courseID"].SourceColumn = "CourseID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            // Because the DataSet is fresh, the table MapTo adds is its only table, which is why
            // Tables[0] below is that table.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // After MapTo the row is in the Added state. AcceptChanges makes it Unchanged, so that
            // SetModified, which only accepts unchanged rows, can then mark it Modified. The
            // adapter then runs only the update command for it; the insert and delete commands
            // passed are null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // Without a transaction, UpdateBehavior.Standard is used; the transactional overload
            // runs the same update inside the caller's transaction.
            if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

		/// <summary>
		/// Updates an existing Course.        /// Enough information is contained in the Course to ensure a safe update.        /// </summary>
		public void Update()
		{
			this.Update(null);
        }

        //------------------------------------------------

        /// <summary>
        /// Deletes an existing Course.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]        public static void Delete(System.String courseID, System.String schoolID, System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_DELETE";
            // The keys go by position as course, then school, matching the order of the
            // procedure's parameters.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, courseID,schoolID);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(System.String courseID, System.String schoolID)
        {
            Course.Delete(courseID,schoolID,null);
        }

      /// <summary>
      /// Deletes an existing Course.      /// </summary>
        public void Delete(System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_DELETE";
            // Uses the instance's current CourseID and SchoolID; CourseName plays no part in the
            // delete.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, CourseID,SchoolID);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
        }

      /// <summary>
      /// Deletes an existing Course.      /// </summary>
        public void Delete()
        {
            this.Delete(null);
        }

        //---------------------------------------------

        /// <summary>
        /// Gets a collection of Course.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]        public static Course[] Search(
            System.String courseName,
            System.String courseID,
            System.String schoolID)        {
            DataSet ds;            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].Course_SEARCH";
            // Each filter is passed by position. Search() passes null for all three, and what a
            // null filter means is up to the procedure.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, courseName,courseID,schoolID);
            ds = db.ExecuteDataSet(dbCommand);

            // MapFrom(DataSet) finds the table only by TABLE_NAME, so the result table must be
            // renamed first. For example, a result table left as Table would not be found.
            ds.Tables[0].TableName = Course.TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Gets a collection of Course.        /// </summary>
        public static Course[] Search(Course searchObject)
        {
            // Copies the three properties into the search filters; searchObject must not be null.
            return Course.Search(searchObject.CourseName,searchObject.CourseID,searchObject.SchoolID);
        }

        /// <summary>
        /// Gets a collection of Course.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]        public static Course[] Search()
        {
            // All three filters are null, so this is the parameterless default Select for data
            // tools.
            return Course.Search(null,null,null);
        }        /// <summary>
        /// Constructor.        /// </summary>
        public Course()        {
        }
	}
}
