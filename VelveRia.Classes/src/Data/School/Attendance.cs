/*
 * Maps one attendance row between a plain object and the [velveria].Attendance_* stored procedures
 * through the Enterprise Library Database factory. Reads (Get, Search) fill a DataSet, rename its
 * first table to TABLE_NAME and turn rows into objects through MapFrom. Writes pass values in one
 * of three ways: by position, by named discovered parameters, or, for the instance Update, through
 * a one-row DataSet built by MapTo and sent with UpdateDataSet. Each write has an overload taking
 * a DbTransaction, and passing null runs the command outside any caller transaction. Null
 * properties go to the database as DBNull, and DBNull comes back as null.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// One attendance record per school, student, class and term, read and written only through the
	/// [velveria].Attendance_* stored procedures. The DataObject attributes let ASP.NET data source
	/// controls bind to these methods.
	/// </summary>
	[Serializable]
	[DataObject]	
	public class Attendance
	{
		#region Private Members
		private string _attendanceID;
		private string _schoolID;
		private string _studentID;
		private string _classID;
		private string _termID;
		/// <summary>
		/// Present and Date are nullable so that a database NULL stays distinct from false or a
		/// real date; MapTo and MapFrom translate null to and from DBNull.
		/// </summary>
		private bool? _present;
		private DateTime? _date;
		/// <summary>
		/// Every DataSet here names its attendance table with this key. Get and Search rename the
		/// returned table to it so that MapFrom(DataSet) and UpdateDataSet can find the table by
		/// this name.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Attendance]";
		#endregion

		#region Public Properties
		public string AttendanceID
		{
			get
			{
				return _attendanceID;
				}
			set
			{
				_attendanceID=value;
			}
		}
		public string SchoolID
		{
			get
			{
				return _schoolID;
				}
			set
			{
				_schoolID=value;
			}
		}
		public string StudentID
		{
			get
			{
				return _studentID;
				}
			set
			{
				_studentID=value;
			}
		}
		public string ClassID
		{
			get
			{
				return _classID;
				}
			set
			{
				_classID=value;
			}
		}
		public string TermID
		{
			get
			{
				return _termID;
				}
			set
			{
				_termID=value;
			}
		}
		public bool? Present
		{
			get
			{
				return _present;
				}
			set
			{
				_present=value;
			}
		}
		public DateTime? Date
		{
			get
			{
				return _date;
				}
			set
			{
				_date=value;
			}
		}
		#endregion

		#region Mapping Methods
		/// <summary>
		/// Adds the seven columns to a TABLE_NAME table and appends the current property values as
		/// one new row. Update(DbTransaction) passes in a fresh DataSet, so the table starts empty
		/// and the row lands at index 0.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if(ds == null)
			ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null)
			ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("AttendanceID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("TermID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Present", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("Date", typeof(DateTime));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// Each null property is stored as DBNull so the row carries a database NULL for that
			// column.
			if(AttendanceID == null)
			dr["AttendanceID"] = DBNull.Value;
			else
			dr["AttendanceID"] = AttendanceID;
			if(SchoolID == null)
			dr["SchoolID"] = DBNull.Value;
			else
			dr["SchoolID"] = SchoolID;
			if(StudentID == null)
			dr["StudentID"] = DBNull.Value;
			else
			dr["StudentID"] = StudentID;
			if(ClassID == null)
			dr["ClassID"] = DBNull.Value;
			else
			dr["ClassID"] = ClassID;
			if(TermID == null)
			dr["TermID"] = DBNull.Value;
			else
			dr["TermID"] = TermID;
			if(Present == null)
			dr["Present"] = DBNull.Value;
			else
			dr["Present"] = Present;
			if(Date == null)
			dr["Date"] = DBNull.Value;
			else
			dr["Date"] = Date;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		/// <summary>
		/// Copies one result row into this object. Each named column must exist in the row or the
		/// indexer throws. DBNull becomes null; for example, a Present value of 1 converts to true,
		/// while a NULL Date leaves Date null.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			AttendanceID = (dr["AttendanceID"] == DBNull.Value) ? null : Convert.ToString(dr["AttendanceID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value) ? null : Convert.ToString(dr["SchoolID"]);
			StudentID = (dr["StudentID"] == DBNull.Value) ? null : Convert.ToString(dr["StudentID"]);
			ClassID = (dr["ClassID"] == DBNull.Value) ? null : Convert.ToString(dr["ClassID"]);
			TermID = (dr["TermID"] == DBNull.Value) ? null : Convert.ToString(dr["TermID"]);
			Present = (dr["Present"] == DBNull.Value) ? null : new bool?(Convert.ToBoolean(dr["Present"]));
			Date = (dr["Date"] == DBNull.Value) ? null : new DateTime?(Convert.ToDateTime(dr["Date"]));
		}
		/// <summary>
		/// Builds one Attendance per row of the TABLE_NAME table, so callers must have renamed the
		/// table first, as Get and Search do; a table with no rows gives an empty array.
		/// </summary>
		public static Attendance[] MapFrom(DataSet ds)
		{
			System.Collections.Generic.List<Attendance> list = new System.Collections.Generic.List<Attendance>();
			Attendance obj;
			
			if (ds == null)
			throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
			return list.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
			throw new ApplicationException("Cannot find table [velveria].[Attendance] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
			throw new ApplicationException("Table [velveria].[Attendance] is empty.");

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
			obj = new Attendance();
			obj.MapFrom(dr);
			list.Add(obj);
			}
			return list.ToArray();
		}
		#endregion

		#region Select Methods
		/// <summary>
		/// Looks a record up by four key parts, passed to the procedure by position, so their order
		/// must match the procedure's parameters; TermID is not part of the lookup. A null DataSet
		/// or an empty first table raises ApplicationException, and if several rows come back only
		/// the first is mapped.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Attendance Get(string attendanceID, string schoolID, string studentID, string classID)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_SELECT";
			DbCommand cmd = db.GetStoredProcCommand(commandText, attendanceID, schoolID, studentID, classID);
			ds = db.ExecuteDataSet(cmd);
			if(!(ds != null && ds.Tables[0].Rows.Count != 0))
			throw new ApplicationException("Could not get Attendance ID:" + attendanceID.ToString() + schoolID.ToString() + studentID.ToString() + classID.ToString() + " from Database.");

			// Set Table Name
			ds.Tables[0].TableName = TABLE_NAME;
			// End Set
			
			Attendance obj = new Attendance();
			obj.MapFrom(ds.Tables[0].Rows[0]);
			return obj;
		}
		#endregion

		#region Insert Methods
		/// <summary>
		/// Passes the seven values by position, so their order must match the parameters of
		/// Attendance_INSERT; any scalar the procedure returns is discarded. With a transaction,
		/// the insert joins the caller's unit of work, which the caller commits or rolls back.
		/// </summary>
		public void Insert(string attendanceID, string schoolID, string studentID, string classID, string termID, bool? present, DateTime? date, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_INSERT";
			DbCommand cmd = db.GetStoredProcCommand(commandText, attendanceID, schoolID, studentID, classID, termID, present, date);
			if (transaction == null)
			db.ExecuteScalar(cmd);
			else
			db.ExecuteScalar(cmd, transaction);
		}
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string attendanceID, string schoolID, string studentID, string classID, string termID, bool? present, DateTime? date)
		{
			this.Insert(attendanceID, schoolID, studentID, classID, termID, present, date, null);
		}
		/// <summary>
		/// Inserts the object's current property values rather than separate arguments.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(AttendanceID, SchoolID, StudentID, ClassID, TermID, Present, Date, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}

		#endregion

		#region Update Methods
		/// <summary>
		/// Unlike Insert, this binds by name. DiscoverParameters fetches the procedure's parameter
		/// list, so every name indexed below must exist on Attendance_UPDATE. Null arguments are
		/// sent as DBNull because a parameter whose Value is null counts as not supplied.
		/// </summary>
		public static void Update(string attendanceID, string schoolID, string studentID, string classID, string termID, bool? present, DateTime? date, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(commandText);
			db.DiscoverParameters(cmd);
			cmd.Parameters["@attendanceID"].Value = (object)attendanceID ?? DBNull.Value;
			cmd.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			cmd.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
			cmd.Parameters["@classID"].Value = (object)classID ?? DBNull.Value;
			cmd.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			cmd.Parameters["@present"].Value = (object)present ?? DBNull.Value;
			cmd.Parameters["@date"].Value = (object)date ?? DBNull.Value;
			if(transaction == null)
			db.ExecuteNonQuery(cmd);
			else
			db.ExecuteNonQuery(cmd, transaction);
		}
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string attendanceID, string schoolID, string studentID, string classID, string termID, bool? present, DateTime? date)
		{
			Update(attendanceID, schoolID, studentID, classID, termID, present, date, null);
		}
		/// <summary>
		/// Forwards to the instance Update, so attendance must not be null.
		/// </summary>
		public static void Update(Attendance attendance)
		{
			attendance.Update();
		}
		public static void Update(Attendance attendance, DbTransaction transaction)
		{
			attendance.Update(transaction);
		}
		/// <summary>
		/// Sends this object's values through a DataAdapter update. Each discovered parameter is
		/// tied by SourceColumn to a column of the one-row DataSet that MapTo builds, and those
		/// column names match the property names.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(commandText);
			db.DiscoverParameters(cmd);
			cmd.Parameters["@attendanceID"].SourceColumn = "AttendanceID";
			cmd.Parameters["@schoolID"].SourceColumn = "SchoolID";
			cmd.Parameters["@studentID"].SourceColumn = "StudentID";
			cmd.Parameters["@classID"].SourceColumn = "ClassID";
			cmd.Parameters["@termID"].SourceColumn = "TermID";
			cmd.Parameters["@present"].SourceColumn = "Present";
			cmd.Parameters["@date"].SourceColumn = "Date";
			ds = new DataSet();
			this.MapTo(ds);
			// AcceptChanges turns the newly added row Unchanged, the only state SetModified
			// accepts. SetModified then marks the row Modified, so UpdateDataSet runs the update
			// command for it; an Added row would need the insert command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// UpdateBehavior.Standard is given only on the untransacted path; with a transaction
			// the row is written inside that transaction.
			if(transaction == null)
			db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
			else
			db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);
		}
		public void Update()
		{
			Update((DbTransaction)null);
		}
		#endregion

		#region Delete Methods
		/// <summary>
		/// Deletes by the four key parts, passed by position in the procedure's parameter order.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string attendanceID, string schoolID, string studentID, string classID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_DELETE";
			DbCommand cmd = db.GetStoredProcCommand(commandText, attendanceID, schoolID, studentID, classID);
			if(transaction != null)
			db.ExecuteNonQuery(cmd, transaction);
			else
			db.ExecuteNonQuery(cmd);
		}
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string attendanceID, string schoolID, string studentID, string classID)
		{
			Delete(attendanceID, schoolID, studentID, classID, null);
		}
		/// <summary>
		/// Deletes using this object's key properties; TermID, Present and Date play no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_DELETE";
			DbCommand cmd = db.GetStoredProcCommand(commandText, AttendanceID, SchoolID, StudentID, ClassID);
			if(transaction != null)
			db.ExecuteNonQuery(cmd, transaction);
			else
			db.ExecuteNonQuery(cmd);
		}
		public void Delete()
		{
			Delete(null);
		}
		#endregion

		#region Search Methods
		/// <summary>
		/// Sends all seven values by position to Attendance_SEARCH and maps every returned row. The
		/// first result table is renamed to TABLE_NAME because MapFrom(DataSet) looks it up by that
		/// name.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Attendance[] Search(string attendanceID, string schoolID, string studentID, string classID, string termID, bool? present, DateTime? date)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			const string commandText = "[velveria].Attendance_SEARCH";
			DbCommand cmd = db.GetStoredProcCommand(commandText, attendanceID, schoolID, studentID, classID, termID, present, date);
			ds = db.ExecuteDataSet(cmd);

			// Set Table Name
			ds.Tables[0].TableName = TABLE_NAME;
			// End Set

			return MapFrom(ds);
		}
		/// <summary>
		/// Uses a partly filled Attendance as the filter, passing each property as it is, nulls
		/// included.
		/// </summary>
		public static Attendance[] Search(Attendance searchObject)
		{
			return Search(searchObject.AttendanceID, searchObject.SchoolID, searchObject.StudentID, searchObject.ClassID, searchObject.TermID, searchObject.Present, searchObject.Date);
		}
		/// <summary>
		/// The default select for data source controls; it calls the search with every filter null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Attendance[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}
		#endregion

	}
}
