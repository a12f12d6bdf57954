/*
 * Maps one row of the CoursesTeachers table to an object: six string values linking a school,
 * course, teacher, year and class under an id. It moves that object to and from the database
 * through stored procedures called via the Enterprise Library Database class. Get and Delete find
 * a row by id, school, course and teacher, while Insert, Update and Search carry all six values.
 * Reads rename the first result table to TABLE_NAME and map its rows with MapFrom; the instance
 * Update instead builds a one-row DataSet with MapTo and saves it through UpdateDataSet. Each
 * write accepts a DbTransaction, and null runs it without one.
 */
using System;
using System.Data;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// The DataObject attribute exposes the class to design-time data tools. DataObjectMethod with
    /// true marks the default Select, Insert, Update and Delete methods those tools choose.
    /// </summary>
    [Serializable]
    [System.ComponentModel.DataObject()]
    public class CoursesTeachers    {
        /// <summary>
        /// This is the name of the in-memory DataTable. Get and Search rename the first result
        /// table to it, MapFrom(DataSet) looks rows up under it, and UpdateDataSet saves the table
        /// with this name.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[CoursesTeachers]";
            
        private System.String _id;
        /// <summary>
        /// Id is the first of the four values Get and Delete use to find a row; YearID and ClassID
        /// are not among them.
        /// </summary>
        public System.String Id
        {
            get {return _id;}
            set {_id = value;}
        }
        
        //-------------------------------------------
        
        private System.String _schoolID;
        public System.String SchoolID
        {
            get {return _schoolID;}
            set {_schoolID = value;}
        }
        
        //-------------------------------------------
        
        private System.String _courseID;
        public System.String CourseID
        {
            get {return _courseID;}
            set {_courseID = value;}
        }
        
        //-------------------------------------------
        
        private System.String _teacherID;
        public System.String TeacherID
        {
            get {return _teacherID;}
            set {_teacherID = value;}
        }
        
        //-------------------------------------------
        
        private System.String _yearID;
        /// <summary>
        /// YearID and ClassID are carried by Insert, Update and Search only, never used to locate a
        /// row.
        /// </summary>
        public System.String YearID
        {
            get {return _yearID;}
            set {_yearID = value;}
        }
        
        //-------------------------------------------
        
        private System.String _classID;
        public System.String ClassID
        {
            get {return _classID;}
            set {_classID = value;}
        }
        
        //-------------------------------------------        /// <summary>
        /// Maps this object to a dataset.        /// </summary>
        protected void MapTo(DataSet ds)        {
            if (ds == null)                ds = new DataSet();
            if (ds.Tables[TABLE_NAME] == null)                ds.Tables.Add(TABLE_NAME);
            // The column names use underscores, such as School_ID and Course_ID, and differ from
            // the property names. MapFrom and the SourceColumn values in Update(DbTransaction)
            // must use exactly the same spelling. The columns are added without a check, so the
            // table must not already have them, or Columns.Add throws DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("School_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Course_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Teacher_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Year_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Class_ID", typeof(System.String));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // A null property becomes DBNull.Value in the row, so UpdateDataSet sends SQL NULL for
            // it.
            if (Id == null)                                dr["ID"] = DBNull.Value;
            else dr["ID"] = Id;
            if (SchoolID == null)                                dr["School_ID"] = DBNull.Value;
            else dr["School_ID"] = SchoolID;
            if (CourseID == null)                                dr["Course_ID"] = DBNull.Value;
            else dr["Course_ID"] = CourseID;
            if (TeacherID == null)                                dr["Teacher_ID"] = DBNull.Value;
            else dr["Teacher_ID"] = TeacherID;
            if (YearID == null)                                dr["Year_ID"] = DBNull.Value;
            else dr["Year_ID"] = YearID;
            if (ClassID == null)                                dr["Class_ID"] = DBNull.Value;
            else dr["Class_ID"] = ClassID;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }        /// <summary>
        /// Maps from a DataRow to a strongly typed CoursesTeachers.        /// </summary>
        protected void MapFrom(DataRow dr)        {
            // Each DBNull cell becomes a null property, and any other value goes through
            // Convert.ToString. The row needs all six underscored columns, or the indexer throws
            // ArgumentException.
            Id = dr["ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["ID"]);
            SchoolID = dr["School_ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["School_ID"]);
            CourseID = dr["Course_ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["Course_ID"]);
            TeacherID = dr["Teacher_ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["Teacher_ID"]);
            YearID = dr["Year_ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["Year_ID"]);
            ClassID = dr["Class_ID"] == System.DBNull.Value ? (System.String)null : System.Convert.ToString(dr["Class_ID"]);
        }        /// <summary>
        /// Maps from a DataSet to a collection of CoursesTeachers.        /// </summary>
        public static CoursesTeachers[] MapFrom(DataSet ds)        {
            // A zero-row table yields an empty array instead of an exception. Otherwise every row
            // becomes a new CoursesTeachers in table order, so a table with four rows yields four
            // objects.
            List<CoursesTeachers> l = new List<CoursesTeachers>();
            if (ds == null)                throw new ApplicationException("Cannot map to dataset null.");
            else if (ds.Tables[TABLE_NAME].Rows.Count == 0)                return l.ToArray();
            else if (ds.Tables[TABLE_NAME] == null)                throw new ApplicationException("Cannot find table [velveria].[CoursesTeachers] in DataSet.");
            else if (ds.Tables[TABLE_NAME].Rows.Count < 1)                throw new ApplicationException("Table [velveria].[CoursesTeachers] is empty.");

            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                CoursesTeachers c = new CoursesTeachers();
                c.MapFrom(dr);
                l.Add(c);
            }
            return l.ToArray();
        }/// <summary>
        /// Populates a CoursesTeachers with values from the database.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static CoursesTeachers Get(System.String id, System.String schoolID, System.String courseID, System.String teacherID)        {
            // The four keys reach the procedure by position: id, school, course, then teacher.
            // GetStoredProcCommand discovers the parameters and assigns them in that order.
            DataSet ds;            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_SELECT";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, id,schoolID,courseID,teacherID);
            ds = db.ExecuteDataSet(dbCommand);

            // An empty result raises ApplicationException. The message joins the four keys with no
            // separator, so keys 7, 2, 15 and 40 appear as 721540.
            if (ds == null || ds.Tables[0].Rows.Count == 0)                throw new ApplicationException("Could not get CoursesTeachers ID:" + id.ToString()+schoolID.ToString()+courseID.ToString()+teacherID.ToString() + " from Database.");

            ds.Tables[0].TableName = CoursesTeachers.TABLE_NAME;

            CoursesTeachers coursesTeachers = new CoursesTeachers();
            // Only the first row is mapped; any further matching rows are ignored.
            coursesTeachers.MapFrom(ds.Tables[0].Rows[0]);
            return coursesTeachers;
        }

        //----------------------------------------------

        /// <summary>
        /// Saves a new CoursesTeachers.        /// </summary>
        public void Insert(string id, string schoolID, string courseID, string teacherID, string yearID, string classID, System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_INSERT";
            // The six values go by position in the order id, school, course, teacher, year, class,
            // which must match the procedure. This overload uses only its arguments and drops the
            // ExecuteScalar result.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, id,schoolID,courseID,teacherID,yearID,classID);
            if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(System.String id, System.String schoolID, System.String courseID, System.String teacherID, System.String yearID, System.String classID)
      {
        // Runs the insert without a transaction.
        Insert(id,schoolID,courseID,teacherID,yearID,classID,null);
      }

      /// <summary>
      /// Saves a new CoursesTeachers.      /// </summary>
        public void Insert(System.Data.Common.DbTransaction transaction)      {
            // Sends the instance's current six property values, nulls included.
            Insert(Id ,SchoolID ,CourseID ,TeacherID ,YearID ,ClassID, transaction);
        }      /// <summary>
      /// Saves a new CoursesTeachers.      /// </summary>
        public void Insert()      {
            // Same as Insert(DbTransaction) with a null transaction, so the command runs on its
            // own.
            Insert(null);
        }

        //------------------------------------------------

        /// <summary>
        /// Updates an existing CoursesTeachers.        /// Enough information is contained in the CoursesTeachers to ensure a safe update.        /// </summary>
        public static void Update(string id, string schoolID, string courseID, string teacherID, string yearID, string classID, System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_UPDATE";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp);            db.DiscoverParameters(dbCommand);
            // Each value is set on its parameter by name, so the argument order is independent
            // of the procedure's parameter order.
            dbCommand.Parameters["@id"].Value = id;
            dbCommand.Parameters["@schoolID"].Value = schoolID;
            dbCommand.Parameters["@courseID"].Value = courseID;
            dbCommand.Parameters["@teacherID"].Value = teacherID;
            // Only yearID and classID are turned into DBNull.Value when null, which the provider
            // sends as SQL NULL. The four values above are stored as passed, null included.
            dbCommand.Parameters["@yearID"].Value = (object)yearID ?? DBNull.Value;
            dbCommand.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
            if (transaction == null) db.ExecuteNonQuery(dbCommand); else db.ExecuteNonQuery(dbCommand, transaction);
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(System.String id, System.String schoolID, System.String courseID, System.String teacherID, System.String yearID, System.String classID)
        {
            CoursesTeachers.Update(id,schoolID,courseID,teacherID,yearID,classID,null);
        }

      /// <summary>
      /// Updates an existing CoursesTeachers.      /// Enough information is contained in the CoursesTeachers to ensure a safe update.      /// </summary>
        public static void Update(CoursesTeachers coursesTeachers)      {
            // The object must not be null. It is saved by the instance Update without a
            // transaction.
            coursesTeachers.Update();
        }

      /// <summary>
      /// Updates an existing CoursesTeachers.      /// Enough information is contained in the CoursesTeachers to ensure a safe update.      /// </summary>
        public static void Update(CoursesTeachers coursesTeachers, System.Data.Common.DbTransaction transaction)      {
            // The object must not be null. The given transaction, or null, is handed on unchanged.
            coursesTeachers.Update(transaction);
        }

      /// <summary>
      /// Updates an existing CoursesTeachers.      /// Enough information is contained in the CoursesTeachers to ensure a safe update.      /// </summary>
        public void Update(System.Data.Common.DbTransaction transaction)      {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_UPDATE";
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp);            db.DiscoverParameters(dbCommand);
            // Each parameter reads its value from the underscored column MapTo creates, for
            // example @schoolID from School_ID. These names must match MapTo's column names
            // exactly.
            dbCommand.Parameters["@id"].SourceColumn = "ID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "School_ID";
            dbCommand.Parameters["@courseID"].SourceColumn = "Course_ID";
            dbCommand.Parameters["@teacherID"].SourceColumn = "Teacher_ID";
            dbCommand.Parameters["@yearID"].SourceColumn = "Year_ID";
            dbCommand.Parameters["@classID"].SourceColumn = "Class_ID";
            // Because the DataSet is new, MapTo's table is its only table, which is why Tables[0]
            // refers to it below.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // Rows.Add left the row Added. AcceptChanges makes it Unchanged so that SetModified,
            // which only works on unchanged rows, can mark it Modified. The adapter then sends it
            // through the update command, with the insert and delete commands passed as null.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // Without a transaction, UpdateBehavior.Standard applies; with one, the update runs
            // inside the caller's transaction.
            if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

		/// <summary>
		/// Updates an existing CoursesTeachers.        /// Enough information is contained in the CoursesTeachers to ensure a safe update.        /// </summary>
		public void Update()
		{
			// Saves the current property values with no transaction.
			this.Update(null);
        }

        //------------------------------------------------

        /// <summary>
        /// Deletes an existing CoursesTeachers.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]        public static void Delete(System.String id, System.String schoolID, System.String courseID, System.String teacherID, System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_DELETE";
            // The four keys go by position as id, school, course, teacher; yearID and classID play
            // no part in choosing the row.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, id,schoolID,courseID,teacherID);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }
        }        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(System.String id, System.String schoolID, System.String courseID, System.String teacherID)
        {
            // Runs the delete without a transaction.
            CoursesTeachers.Delete(id,schoolID,courseID,teacherID,null);
        }

      /// <summary>
      /// Deletes an existing CoursesTeachers.      /// </summary>
        public void Delete(System.Data.Common.DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_DELETE";
            // Uses the instance's current Id, SchoolID, CourseID and TeacherID; YearID and ClassID
            // are ignored.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, Id,SchoolID,CourseID,TeacherID);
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
      /// Deletes an existing CoursesTeachers.      /// </summary>
        public void Delete()
        {
            // Deletes by the current four key properties with no transaction.
            this.Delete(null);
        }

        //---------------------------------------------

        /// <summary>
        /// Gets a collection of CoursesTeachers.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]        public static CoursesTeachers[] Search(
            System.String id,
            System.String schoolID,
            System.String courseID,
            System.String teacherID,
            System.String yearID,
            System.String classID)        {
            DataSet ds;            Database db = DatabaseFactory.CreateDatabase();
            string sp = "[velveria].CoursesTeachers_SEARCH";
            // The six filters are passed by position in the same order as Insert. What a null
            // filter matches is decided by the procedure.
            System.Data.Common.DbCommand dbCommand = db.GetStoredProcCommand(sp, id,schoolID,courseID,teacherID,yearID,classID);
            ds = db.ExecuteDataSet(dbCommand);

            // MapFrom(DataSet) looks the table up only by TABLE_NAME, so the first result table
            // must carry that name before mapping.
            ds.Tables[0].TableName = CoursesTeachers.TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Gets a collection of CoursesTeachers.        /// </summary>
        public static CoursesTeachers[] Search(CoursesTeachers searchObject)
        {
            // Copies all six properties into the filters; searchObject must not be null.
            return CoursesTeachers.Search(searchObject.Id,searchObject.SchoolID,searchObject.CourseID,searchObject.TeacherID,searchObject.YearID,searchObject.ClassID);
        }

        /// <summary>
        /// Gets a collection of CoursesTeachers.        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]        public static CoursesTeachers[] Search()
        {
            // Passes null for all six filters; this is the default Select that data tools call.
            return CoursesTeachers.Search(null,null,null,null,null,null);
        }        /// <summary>
        /// Constructor.        /// </summary>
        public CoursesTeachers()        {
        }
	}
}
