/*
 * Moves staff attendance records between StaffAttendance objects and a SQL database, using
 * Enterprise Library's Database class and a set of stored procedures. Get and Search run a
 * procedure into a DataSet, rename its first table to TABLE_NAME and turn the rows into objects
 * through the two MapFrom methods. Insert and Delete pass their values to their procedures by
 * position. Update either sets discovered parameters by name, or builds a one-row DataSet with
 * MapTo and lets UpdateDataSet bind the columns. Every overload without a transaction passes null,
 * which runs the command without a transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Class to manipulate the [StaffAttendance] table.
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObject()]
	public class StaffAttendance
	{
		//--------------------------------------------------------------		
		// Constants
		//--------------------------------------------------------------
		private static readonly string TABLE_NAME = "[velveria].[StaffAttendance]";
	
		//--------------------------------------------------------------
		// Properties
		//--------------------------------------------------------------
		private string        _attendanceID;
		private string        _schoolID;
		private string        _teacherID;
		private string        _termID;
		/// <summary>
		/// Present and Date are nullable so that a database NULL reads back as null instead of
		/// false or DateTime.MinValue.
		/// </summary>
		private System.Nullable<bool> _present;
		private System.Nullable<System.DateTime> _date;
		
		
		public string               AttendanceID
		{
			get {return _attendanceID ; }
			set {_attendanceID = value; }
		}
		public string               SchoolID
		{
			get {return _schoolID ; }
			set {_schoolID = value; }
		}
		public string               TeacherID
		{
			get {return _teacherID ; }
			set {_teacherID = value; }
		}
		public string               TermID
		{
			get {return _termID ; }
			set {_termID = value; }
		}
		public System.Nullable<bool>                Present
		{
			get {return _present ; }
			set {_present = value; }
		}
		public System.Nullable<System.DateTime>                Date
		{
			get {return _date ; }
			set {_date = value; }
		}
		
		/// <summary>
		/// Builds a table named TABLE_NAME with six columns named like the properties, then adds
		/// one row holding the current values. Update(DbTransaction) binds its parameters to these
		/// column names through SourceColumn, so the names in both places must match.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			
			ds.Tables[TABLE_NAME].Columns.Add("AttendanceID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TeacherID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Present", typeof(System.Boolean));
			ds.Tables[TABLE_NAME].Columns.Add("Date", typeof(System.DateTime));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			
			// A null property is stored as DBNull, so the row shows a database NULL for that
			// column.
			if (AttendanceID == null)
				dr["AttendanceID"] = System.DBNull.Value;
			else
				dr["AttendanceID"] = AttendanceID;
			
			if (SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			
			if (TeacherID == null)
				dr["TeacherID"] = System.DBNull.Value;
			else
				dr["TeacherID"] = TeacherID;
			
			if (TermID == null)
				dr["TermID"] = System.DBNull.Value;
			else
				dr["TermID"] = TermID;
			
			if (Present == null)
				dr["Present"] = System.DBNull.Value;
			else
				dr["Present"] = Present;
			
			if (Date == null)
				dr["Date"] = System.DBNull.Value;
			else
				dr["Date"] = Date;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Reads the six columns by name, so the row must contain all of them or the indexer
		/// throws. DBNull becomes null; any other value goes through Convert, so a bit value of 1
		/// becomes true.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			AttendanceID = dr["AttendanceID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["AttendanceID"]);
			SchoolID = dr["SchoolID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["SchoolID"]);
			TeacherID = dr["TeacherID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["TeacherID"]);
			TermID = dr["TermID"] == System.DBNull.Value ? null : System.Convert.ToString(dr["TermID"]);
			Present = dr["Present"] == System.DBNull.Value ? null : (System.Nullable<System.Boolean>)System.Convert.ToBoolean(dr["Present"]);
			Date = dr["Date"] == System.DBNull.Value ? null : (System.Nullable<System.DateTime>)System.Convert.ToDateTime(dr["Date"]);
		}
		
		/// <summary>
		/// Makes one StaffAttendance per row of the table named TABLE_NAME. Callers rename the
		/// first result table to that name before calling.
		/// </summary>
		public static StaffAttendance[] MapFrom(DataSet ds)
		{
			List<StaffAttendance> staffAttendanceCollection = new List<StaffAttendance>();
		
			// A null DataSet is rejected with an ApplicationException.
			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");

			// A table with no rows gives an empty array, not an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return staffAttendanceCollection.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [velveria].[StaffAttendance] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new System.ApplicationException("Table [velveria].[StaffAttendance] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				StaffAttendance staffAttendance = new StaffAttendance();
				staffAttendance.MapFrom(dr);
				staffAttendanceCollection.Add(staffAttendance);
			}
			return staffAttendanceCollection.ToArray();
		}
		//--------------------------------------------------------------
		// Methods: Get(), Insert(), Update(), Delete(), Search()
		//--------------------------------------------------------------
		//--------------------------------------------------------------
		// Get method
		//--------------------------------------------------------------
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StaffAttendance Get(string attendanceID, string schoolID, string teacherID)
		{
			DataSet ds;
			// With no name given, CreateDatabase uses the default database set in the application
			// configuration.
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_SELECT";
			// Values passed with the procedure name go to the procedure's parameters by position,
			// so their order must match the procedure's parameter order.
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand, attendanceID, schoolID, teacherID);
			ds = dB.ExecuteDataSet(dbCommand);
			
			// An empty result throws, and the three keys are joined into the message without
			// separators. When several rows come back, only the first row is mapped.
			if ((ds == null) || (ds.Tables[0].Rows.Count == 0))
				throw new System.ApplicationException("Could not get StaffAttendance ID:" + attendanceID.ToString() + schoolID.ToString() + teacherID.ToString() + " from Database.");
		
			ds.Tables[0].TableName = TABLE_NAME;
			StaffAttendance staffAttendance = new StaffAttendance();
			
			staffAttendance.MapFrom(ds.Tables[0].Rows[0]);
			
			return staffAttendance;
		}
		//--------------------------------------------------------------
		// Insert (Insert a new record) method
		//--------------------------------------------------------------
		public void Insert(string attendanceID, string schoolID, string teacherID, string termID, System.Nullable<bool> present, System.Nullable<System.DateTime> date, DbTransaction transaction)
		{
			// Opens the default database, as the other data methods do.
			Database dB = DatabaseFactory.CreateDatabase(); ;
			string sqlCommand = "[velveria].StaffAttendance_INSERT";
			// The six values are matched to the procedure's parameters by position.
			// ExecuteScalar's return value is not used.
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand, attendanceID, schoolID, teacherID, termID, present, date);
			
			// Without a transaction the command runs by itself. With one, it runs on that
			// transaction's connection and is committed or rolled back with it.
			if (transaction == null)  dB.ExecuteScalar(dbCommand);
			else dB.ExecuteScalar(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string attendanceID, string schoolID, string teacherID, string termID, System.Nullable<bool> present, System.Nullable<System.DateTime> date)
		{
			Insert(attendanceID, schoolID, teacherID, termID, present, date, null);
		}
		
		/// <summary>
		/// Inserts the object's current property values, unlike the overload above, which takes
		/// every value as an argument.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(AttendanceID, SchoolID, TeacherID, TermID, Present, Date, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}
		
		//--------------------------------------------------------------
		// Update (Update an existing record) method
		//--------------------------------------------------------------
		public static void Update(string attendanceID, string schoolID, string teacherID, string termID, System.Nullable<bool> present, System.Nullable<System.DateTime> date, DbTransaction transaction)
		{
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_UPDATE";
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters reads the procedure's parameter list from the server so the
			// parameters can be set by name. Each name used below must exist there, or the indexer
			// throws.
			dB.DiscoverParameters(dbCommand);
			// Casting to object boxes a null string or a Nullable with no value as null, so ??
			// turns it into DBNull.Value.
			dbCommand.Parameters["@attendanceID"].Value = (object)attendanceID ?? System.DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
			dbCommand.Parameters["@teacherID"].Value = (object)teacherID ?? System.DBNull.Value;
			dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value;
			dbCommand.Parameters["@present"].Value = (object)present ?? System.DBNull.Value;
			dbCommand.Parameters["@date"].Value = (object)date ?? System.DBNull.Value;
			
			if (transaction == null) dB.ExecuteNonQuery(dbCommand);
			else dB.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string attendanceID, string schoolID, string teacherID, string termID, System.Nullable<bool> present, System.Nullable<System.DateTime> date)
		{
			Update(attendanceID, schoolID, teacherID, termID, present, date, null);
		}
		
		/// <summary>
		/// Forwards to the instance Update, so a null argument throws NullReferenceException.
		/// </summary>
		public static void Update(StaffAttendance staffAttendance)
		{
			staffAttendance.Update();
		}
		
		public static void Update(StaffAttendance staffAttendance, DbTransaction transaction)
		{
			staffAttendance.Update(transaction);
		}
		
		/// <summary>
		/// Saves the object's current values through UpdateDataSet instead of setting parameter
		/// values directly. Each parameter takes its value from the MapTo column named by its
		/// SourceColumn.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_UPDATE";
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);
			dB.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@attendanceID"].SourceColumn = "AttendanceID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@teacherID"].SourceColumn = "TeacherID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@present"].SourceColumn = "Present";
			dbCommand.Parameters["@date"].SourceColumn = "Date";
			DataSet ds = new DataSet();
			this.MapTo(ds);
			// MapTo adds the row in the Added state. AcceptChanges makes it Unchanged, and
			// SetModified, which works only on an Unchanged row, marks it Modified. The adapter
			// then runs only the update command for it. Without this step it would look for the
			// insert command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			
			// UpdateBehavior.Standard applies only without a transaction. The other call runs the
			// update inside the given transaction.
			if (transaction == null) dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			this.Update(null);
		}

		//--------------------------------------------------------------
		// Delete() methods.
		//--------------------------------------------------------------
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string attendanceID, string schoolID, string teacherID, DbTransaction transaction)
		{
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_DELETE";
			// The three key values are passed by position in the same order as in Get.
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand, attendanceID, schoolID, teacherID);
			
			if (transaction != null)
			{
				dB.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				dB.ExecuteNonQuery(dbCommand);
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string attendanceID, string schoolID, string teacherID)
		{
			Delete(attendanceID, schoolID, teacherID, null);
		}
		
		/// <summary>
		/// Deletes the record identified by this object's three key properties. The other
		/// properties are ignored.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_DELETE";
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand, AttendanceID, SchoolID, TeacherID);
			
			if (transaction != null)
			{
				dB.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				dB.ExecuteNonQuery(dbCommand);
			}
		}

		public void Delete()
		{
			this.Delete(null);
		}
		
		//--------------------------------------------------------------
		// Search() method
		//--------------------------------------------------------------
		
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StaffAttendance[] Search(string attendanceID, string schoolID, string teacherID, string termID, System.Nullable<bool> present, System.Nullable<System.DateTime> date)
		{
			DataSet ds;
			Database dB = DatabaseFactory.CreateDatabase(); 
			string sqlCommand = "[velveria].StaffAttendance_SEARCH";
			// All six criteria, nulls included, are passed by position to the search procedure.
			DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand, attendanceID, schoolID, teacherID, termID, present, date);
			ds = dB.ExecuteDataSet(dbCommand);
			
			// MapFrom(DataSet) looks the table up by TABLE_NAME, so the first result table must be
			// renamed before mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the six property values of the given object as the search criteria.
		/// </summary>
		public static StaffAttendance[] Search(StaffAttendance searchObject)
		{
			return Search(searchObject.AttendanceID, searchObject.SchoolID, searchObject.TeacherID, searchObject.TermID, searchObject.Present, searchObject.Date);
		}
		
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StaffAttendance[] Search()
		{
			// Passes null for all six criteria.
			return Search(null, null, null, null, null, null);
		}
	}
}
