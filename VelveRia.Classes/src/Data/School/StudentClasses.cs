/*
 * Maps one student's class assignment between a plain object and rows served by stored procedures
 * under the velveria schema, using the Enterprise Library Database API. Get, Search, Insert,
 * Update and Delete each build a stored-procedure command from a fresh default Database. Query
 * results come back as a DataSet whose first table is renamed to TABLE_NAME so that MapFrom can
 * find it and turn each row into an object. The instance Update takes a different route: it maps
 * the object into a one-row DataSet and pushes it through UpdateDataSet. Every write method has an
 * overload that takes a DbTransaction; a null transaction runs the command on its own.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// The DataObject attributes let design-time data-source tools list the methods marked with
	/// DataObjectMethod as select, insert, update and delete operations.
	/// </summary>
	[Serializable()]
	[DataObjectAttribute()]
	public class StudentClasses
	{
		/// <summary>
		/// The key under which both MapTo and MapFrom(DataSet) look up the table, so query results
		/// must be renamed to it before they are mapped.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StudentClasses]";
		
		#region Properties
		
		private string _studentID;
		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value; }
		}
		
		private string _schoolID;
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}
		
		private string _classID;
		public string ClassID
		{
			get { return _classID; }
			set { _classID = value; }
		}
		
		private string _termID;
		public string TermID
		{
			get { return _termID; }
			set { _termID = value; }
		}
		
		/// <summary>
		/// Nullable so that a database NULL round-trips as null instead of a default date.
		/// </summary>
		private DateTime? _dateAssigned;
		public DateTime? DateAssigned
		{
			get { return _dateAssigned; }
			set { _dateAssigned = value; }
		}
		
		private string _dormID;
		public string DormID
		{
			get { return _dormID; }
			set { _dormID = value; }
		}
		
		private string _scholarshipID;
		public string ScholarshipID
		{
			get { return _scholarshipID; }
			set { _scholarshipID = value; }
		}
		
		#endregion Properties
		
		#region Mapping Methods
		
		/// <summary>
		/// Builds the column schema and one row from this object's properties. Because the columns
		/// are added on every call, the DataSet passed in must not already hold these columns.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
		  DataRow dr; if (ds == null) ds = new DataSet(); if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);

		  ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
		  ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
		  ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
		  ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
		  ds.Tables[TABLE_NAME].Columns.Add("DateAssigned", typeof(DateTime));
		  ds.Tables[TABLE_NAME].Columns.Add("DormID", typeof(string));
		  ds.Tables[TABLE_NAME].Columns.Add("ScholarshipID", typeof(string));

		  // A null property becomes DBNull.Value, because a DataRow cell cannot hold a CLR null.
		  dr = ds.Tables[TABLE_NAME].NewRow();
			if (StudentID == null) dr["StudentID"] = DBNull.Value; else dr["StudentID"] = StudentID;
			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (ClassID == null) dr["ClassID"] = DBNull.Value; else dr["ClassID"] = ClassID;
			if (TermID == null) dr["TermID"] = DBNull.Value; else dr["TermID"] = TermID;
			if (DateAssigned == null) dr["DateAssigned"] = DBNull.Value; else dr["DateAssigned"] = DateAssigned;
			if (DormID == null) dr["DormID"] = DBNull.Value; else dr["DormID"] = DormID;
			if (ScholarshipID == null) dr["ScholarshipID"] = DBNull.Value; else dr["ScholarshipID"] = ScholarshipID;
			
		  // The row is added in the Added state, so callers that want it treated differently must
		  // change its state afterwards, as Update(DbTransaction) does.
		  ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Reverses MapTo for a single row: DBNull becomes null and other values are converted, so
		/// the row needs all seven columns by these names.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			StudentID = dr["StudentID"] == DBNull.Value ? (string) null : Convert.ToString(dr["StudentID"]);
			SchoolID = dr["SchoolID"] == DBNull.Value ? (string) null : Convert.ToString(dr["SchoolID"]);
			ClassID = dr["ClassID"] == DBNull.Value ? (string) null : Convert.ToString(dr["ClassID"]);
			TermID = dr["TermID"] == DBNull.Value ? (string) null : Convert.ToString(dr["TermID"]);
			DateAssigned = dr["DateAssigned"] == DBNull.Value ? (DateTime?) null : Convert.ToDateTime(dr["DateAssigned"]);
			DormID = dr["DormID"] == DBNull.Value ? (string) null : Convert.ToString(dr["DormID"]);
			ScholarshipID = dr["ScholarshipID"] == DBNull.Value ? (string) null : Convert.ToString(dr["ScholarshipID"]);
		  
		}
		
		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new object. A table with zero rows gives
		/// an empty array rather than an exception.
		/// </summary>
		public static StudentClasses[] MapFrom(DataSet ds)
		{
			List<StudentClasses> objects = new List<StudentClasses>();
			
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return objects.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[StudentClasses] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[StudentClasses] is empty.");
		  foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
		  {
				StudentClasses studentClasses = new StudentClasses();
				studentClasses.MapFrom(dr);
				objects.Add(studentClasses);
			}
			
			return objects.ToArray();
		}
		
		#endregion Mapping Methods
		
		#region Get Method
		
		/// <summary>
		/// Looks up one assignment by student, school and term, which are the same three values
		/// Delete uses as the key.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select)]
		public static StudentClasses Get(String studentID, String schoolID, String termID)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_SELECT";
		
			StudentClasses studentClasses = new StudentClasses();
			// With values passed directly, the library discovers the procedure's parameters and
			// assigns these values by position, so their order must match the procedure's
			// parameter list.
			DbCommand dbCommand = db.GetStoredProcCommand(procName, studentID, schoolID, termID);
		  
			ds = db.ExecuteDataSet(dbCommand);
			// An empty result throws instead of returning null, so callers must expect an
			// exception when no row matches.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get StudentClasses ID:" + studentID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			
			// Only the first row is mapped, and any further rows are ignored.
			studentClasses.MapFrom(ds.Tables[0].Rows[0]);
			
			return studentClasses;
		}
		
		#endregion Get Method
		
		#region Insert Method
		
		/// <summary>
		/// Runs the insert procedure with the values given as arguments rather than this object's
		/// fields. The scalar that ExecuteScalar returns is discarded.
		/// </summary>
		public void Insert(string studentID, string schoolID, string classID, string termID, DateTime? dateAssigned, string dormID, string scholarshipID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_INSERT";
			
			DbCommand dbCommand = db.GetStoredProcCommand(procName, studentID, schoolID, classID, termID, dateAssigned, dormID, scholarshipID);
		  
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}
		
		/// <summary>
		/// Marked as the default insert method for data-source designers. It runs outside any
		/// transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string studentID, string schoolID, string classID, string termID, DateTime? dateAssigned, string dormID, string scholarshipID)
		{
			Insert(studentID, schoolID, classID, termID, dateAssigned, dormID, scholarshipID, null);
		}
		
		/// <summary>
		/// Inserts this object's current property values, passing them in the order the full
		/// overload expects.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(StudentID, SchoolID, ClassID, TermID, DateAssigned, DormID, ScholarshipID, transaction);
		}
		
		public void Insert()
		{
			Insert((DbTransaction) null);
		}
		
		#endregion Insert Method
		
		#region Update Methods
		
		/// <summary>
		/// Unlike Insert, this overload discovers the parameters and sets them by name, so it
		/// depends on the procedure declaring these exact parameter names.
		/// </summary>
		public static void Update(string studentID, string schoolID, string classID, string termID, DateTime? dateAssigned, string dormID, string scholarshipID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_UPDATE";
			
			DbCommand dbCommand = db.GetStoredProcCommand(procName);
			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			// The four non-key values are converted from null to DBNull.Value so that the
			// procedure receives SQL NULL for them.
			dbCommand.Parameters["@classID"].Value = (object) classID ?? DBNull.Value;
			dbCommand.Parameters["@termID"].Value = termID;
			dbCommand.Parameters["@dateAssigned"].Value = (object) dateAssigned ?? DBNull.Value;
			dbCommand.Parameters["@dormID"].Value = (object) dormID ?? DBNull.Value;
			dbCommand.Parameters["@scholarshipID"].Value = (object) scholarshipID ?? DBNull.Value;
		  
			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string studentID, string schoolID, string classID, string termID, DateTime? dateAssigned, string dormID, string scholarshipID)
		{
			Update(studentID, schoolID, classID, termID, dateAssigned, dormID, scholarshipID, null);
		}
		
		/// <summary>
		/// Both static overloads that take an object hand the work to its instance Update.
		/// </summary>
		public static void Update(StudentClasses studentClasses)
		{
			studentClasses.Update();
		}
		
		public static void Update(StudentClasses studentClasses, DbTransaction transaction)
		{
			studentClasses.Update(transaction);
		}
		
		/// <summary>
		/// Updates this object through a DataAdapter-style UpdateDataSet call, binding each
		/// discovered parameter to a DataSet column instead of to a value.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(procName);
			db.DiscoverParameters(dbCommand);
			
			// SourceColumn tells the adapter which column of each modified row supplies each
			// parameter's value.
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@classID"].SourceColumn = "ClassID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@dateAssigned"].SourceColumn = "DateAssigned";
			dbCommand.Parameters["@dormID"].SourceColumn = "DormID";
			dbCommand.Parameters["@scholarshipID"].SourceColumn = "ScholarshipID";
		  
			DataSet ds = new DataSet();
			// A new empty DataSet is passed, so after MapTo its only table, Tables[0], is the
			// TABLE_NAME table holding this object's row.
			this.MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged. SetModified only works on
			// an Unchanged row, so this order is required.
			ds.AcceptChanges();
			// Marking the row Modified makes UpdateDataSet run dbCommand for it. Left as Added,
			// the row would go to the insert command, which is null here.
			ds.Tables[0].Rows[0].SetModified();
		  
			// Insert and delete commands are null because the DataSet only ever contains this one
			// modified row.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction) null);
		}
		
		#endregion Update Methods
		
		#region Delete Methods
		
		/// <summary>
		/// Deletes by the same three key values that Get reads, and passes them positionally to the
		/// procedure.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete)]
		public static void Delete(string studentID, string schoolID, string termID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(procName, studentID, schoolID, termID);
			
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string studentID, string schoolID, string termID)
		{
			Delete(studentID, schoolID, termID, null);
		}

		/// <summary>
		/// Deletes using this object's key properties. The other four properties play no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].StudentClasses_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(procName, StudentID, SchoolID, TermID);
			
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		public void Delete()
		{
			Delete((DbTransaction) null);
		}
		
		#endregion Delete Methods
		
		#region Search Methods
		
		/// <summary>
		/// Passes all seven values positionally to the search procedure and maps every returned
		/// row.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select)]
		public static StudentClasses[] Search(string studentID, string schoolID, string classID, string termID, DateTime? dateAssigned, string dormID, string scholarshipID)
		{
			DataSet ds;
			string procName = "[velveria].StudentClasses_SEARCH";
			Database db = DatabaseFactory.CreateDatabase();
			
			DbCommand dbCommand = db.GetStoredProcCommand(procName, studentID, schoolID, classID, termID, dateAssigned, dormID, scholarshipID);
		  
			ds = db.ExecuteDataSet(dbCommand);
			
			// Renaming the first result table is required, because MapFrom(DataSet) looks the
			// table up by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses the given object's properties as search values. A null searchObject throws before
		/// any call reaches the database.
		/// </summary>
		public static StudentClasses[] Search(StudentClasses searchObject)
		{
			return Search(
				searchObject.StudentID, 
				searchObject.SchoolID, 
				searchObject.ClassID, 
				searchObject.TermID, 
				searchObject.DateAssigned, 
				searchObject.DormID, 
				searchObject.ScholarshipID);
		}
		
		/// <summary>
		/// The default select method for designers. It passes null for all seven search values.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StudentClasses[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}
		
		#endregion Search Methods
	}
}
