/*
 * Moves a four-string record between objects, DataSet rows and stored procedures run through
 * Enterprise Library's Database. Each operation gets a Database from DatabaseFactory, builds a
 * stored-procedure command from the four values and runs it, on the caller's DbTransaction when
 * one is given. Reads run ExecuteDataSet, rename the first result table to TABLE_NAME and fill
 * objects through MapFrom(DataRow). The instance Update goes the other way: MapTo builds a one-row
 * DataSet and UpdateDataSet sends that row through the update procedure.
 */
using System.Data.Common;
using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;


namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// This object represents the properties and methods of a StudentBehavioralRemarks.
	/// </summary>
	[DataObject]
	[Serializable()]
	public class StudentBehavioralRemarks
	{
		/// <summary>
		/// MapTo adds its table under this name, MapFrom(DataSet) looks the table up by it, Get and
		/// Search rename their result table to it, and instance Update passes it to UpdateDataSet,
		/// so all of these must use the same name.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StudentBehavioralRemarks]";

		private string _schoolID;
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value;}
		}

		private string _studentID;
		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value;}
		}

		private string _remarkDetailID;
		public string RemarkDetailID
		{
			get { return _remarkDetailID; }
			set { _remarkDetailID = value;}
		}

		private string _termID;
		public string TermID
		{
			get { return _termID; }
			set { _termID = value;}
		}
	
		/// <summary>
		/// Maps the object to a row of the dataset.
		/// </summary>
		/// <param name="ds">Data Set object to map the object to</param>
		protected void MapTo(DataSet ds)
		{
			if(null == ds)
				ds = new DataSet();

			if(null == ds.Tables[TABLE_NAME])
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("RemarkDetailID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			// Null properties are stored as DBNull.Value, the DataRow form for a missing value,
			// and MapFrom(DataRow) turns DBNull back into null.
			if(null == SchoolID) 
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;

			if(null == StudentID) 
				dr["StudentID"] = DBNull.Value;
			else
				dr["StudentID"] = StudentID;

			if(null == RemarkDetailID) 
				dr["RemarkDetailID"] = DBNull.Value;
			else
				dr["RemarkDetailID"] = RemarkDetailID;

			if(null == TermID) 
				dr["TermID"] = DBNull.Value;
			else
				dr["TermID"] = TermID;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Maps the object from a row of the DataSet.
		/// </summary>
		/// <param name="dr">Data row containing the data to map to this object</param>
		protected void MapFrom(DataRow dr)
		{
			// Any value other than DBNull goes through Convert.ToString, so a non-string column
			// still yields its string form, for example an int 5 becomes "5".
			SchoolID =  (dr["SchoolID"] == DBNull.Value) ? (System.String)null : Convert.ToString(dr["SchoolID"]);

			StudentID =  (dr["StudentID"] == DBNull.Value) ? (System.String)null : Convert.ToString(dr["StudentID"]);

			RemarkDetailID =  (dr["RemarkDetailID"] == DBNull.Value) ? (System.String)null : Convert.ToString(dr["RemarkDetailID"]);

			TermID =  (dr["TermID"] == DBNull.Value) ? (System.String)null : Convert.ToString(dr["TermID"]);

		}

		///<summary>
		/// Maps from a DataSet to a StudentBehavioralRemarks array.
		///</summary>
		public static StudentBehavioralRemarks[] MapFrom(DataSet ds)
		{
			// Returns an array with one new object per row, in row order. It returns an empty
			// array when the table has no rows and throws ApplicationException when the DataSet is
			// null.
			List<StudentBehavioralRemarks> listOfStudentBehavioralRemarks = new List<StudentBehavioralRemarks>();

			if(null == ds)
				throw new ApplicationException("Cannot map to dataset null.");

			if(ds.Tables[TABLE_NAME].Rows.Count == 0)
				return listOfStudentBehavioralRemarks.ToArray();

			if (null == ds.Tables[TABLE_NAME])
				throw new ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
			
			if(ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table " + TABLE_NAME + " is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				StudentBehavioralRemarks studentBehavioralRemarks = new StudentBehavioralRemarks();
				studentBehavioralRemarks.MapFrom(dr);							
				listOfStudentBehavioralRemarks.Add(studentBehavioralRemarks);
			}

			return listOfStudentBehavioralRemarks.ToArray();
		}

        [DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StudentBehavioralRemarks Get(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID)
		{
			// Only the first returned row is mapped; any further rows are ignored. A null DataSet
			// or an empty first table throws ApplicationException.
			StudentBehavioralRemarks studentBehavioralRemarks = new StudentBehavioralRemarks();			
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_SELECT";

			// Given values, GetStoredProcCommand discovers the procedure's parameters and assigns
			// the values by position. The argument order schoolID, studentID, remarkDetailID,
			// termID must therefore match the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, remarkDetailID, termID);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			if (null  == ds || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get StudentBehavioralRemarks ID:" + schoolID.ToString() + studentID.ToString() + remarkDetailID.ToString() + termID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			studentBehavioralRemarks.MapFrom(ds.Tables[0].Rows[0]);
			return studentBehavioralRemarks;
		}

        /// <summary>
        /// The value returned by ExecuteScalar is discarded. With a transaction the command runs on
        /// that transaction's connection; without one, the Database handles its own connection.
        /// </summary>
        public void Insert(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_INSERT";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, remarkDetailID, termID);
			if(null == transaction)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID)
		{
		    Insert(schoolID, studentID, remarkDetailID, termID, null);
		}

        /// <summary>
        /// The instance overloads insert the object's current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
		{
		    Insert(SchoolID, StudentID, RemarkDetailID, TermID, transaction);
		}

        public void Insert()
		{
		    Insert((DbTransaction)null);
		}

        public static void Update(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@remarkDetailID"].Value = remarkDetailID;
			dbCommand.Parameters["@termID"].Value = termID;

			if(null == transaction)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID)
		{
		    Update(schoolID, studentID, remarkDetailID, termID, null);
		}
		
        public static void Update(StudentBehavioralRemarks studentBehavioralRemarks)
		{
			studentBehavioralRemarks.Update();
		}
		
		public static void Update(StudentBehavioralRemarks studentBehavioralRemarks, DbTransaction transaction)
		{
			studentBehavioralRemarks.Update(transaction);
		}

		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// SourceColumn binds each parameter to the DataTable column of the same name that
			// MapTo creates, and UpdateDataSet reads the values from the row through this binding.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@remarkDetailID"].SourceColumn = "RemarkDetailID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";

			DataSet ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the added row into an unchanged one, and SetModified then marks
			// it modified. The adapter therefore runs only the update command for that row; an
			// added row would need the insert command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			
			if(null == transaction)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			Update((DbTransaction)null);
		}

        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_DELETE";

			// Values are passed by position, as in Get, so their order must match the delete
			// procedure's parameters.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, remarkDetailID, termID);
			if(null != transaction)
			{
				 database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}			
		}

        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID)
		{
		    Delete(schoolID, studentID, remarkDetailID, termID, null);
		}

        /// <summary>
        /// Deletes the record that matches the object's current property values.
        /// </summary>
        public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, SchoolID, StudentID, RemarkDetailID, TermID);
			if(null != transaction)
			{
				 database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}			
		}

		public void Delete()
		{
			Delete((DbTransaction)null);
		}


        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static StudentBehavioralRemarks[] Search(System.String schoolID, System.String studentID, System.String remarkDetailID, System.String termID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].StudentBehavioralRemarks_SEARCH";

			// Null arguments are passed to the search procedure unchanged.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, studentID, remarkDetailID, termID);
			DataSet ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds its table only under TABLE_NAME, so without this rename the
			// lookup by that name would not find the result table.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

        /// <summary>
        /// Uses the object's four properties as the search values; a null searchObject throws
        /// NullReferenceException.
        /// </summary>
        public static StudentBehavioralRemarks[] Search(StudentBehavioralRemarks searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.StudentID, searchObject.RemarkDetailID, searchObject.TermID);
		}

        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static StudentBehavioralRemarks[] Search()
		{
			return Search(null, null, null, null);
		}

	}
}
