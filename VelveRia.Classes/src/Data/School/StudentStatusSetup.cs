/*
 * Maps a student status record between this object and a DataSet row, and wraps the
 * StudentStatusSetup stored procedures for get, search, insert, update and delete through an
 * Enterprise Library Database made by DatabaseFactory. Get and Search rename the first returned
 * table to TABLE_NAME before mapping, and MapFrom(DataSet) depends on that name. Insert, delete
 * and search pass values to their procedures by position, while updates discover parameters and
 * fill them by name. The instance Update writes a one-row DataSet from MapTo through
 * UpdateDataSet. Each write can run inside a caller's DbTransaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{

	/// <summary>
	/// DataObject and the DataObjectMethod attributes let design-time data source tools find this
	/// class and its default methods for each operation.
	/// </summary>
	[DataObject]
	[Serializable()]
	public class StudentStatusSetup
	{
		#region Data
	
		private string _statusID;
		private string _schoolID;
		private string _statusName;
		/// <summary>
		/// Nullable so that a NULL from the database stays distinct from false; MapTo writes null
		/// as DBNull.
		/// </summary>
		private bool? _isDefault;
		private string _descr;
		private bool? _allowReg;
	
		public string StatusID { get { return _statusID; } set { _statusID = value; } }
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public string StatusName { get { return _statusName; } set { _statusName = value; } }
		public bool? IsDefault { get { return _isDefault; } set { _isDefault = value; } }
		public string Descr { get { return _descr; } set { _descr = value; } }
		public bool? AllowReg { get { return _allowReg; } set { _allowReg = value; } }
	
		#endregion
	
		#region DataSet Mapping
	
		/// <summary>
		/// Table name shared by MapTo, MapFrom(DataSet) and UpdateDataSet; result tables are
		/// renamed to it before they are read.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StudentStatusSetup]";
	
		/// <summary>
		/// Adds six columns and one row of the current values, with null as DBNull, to the
		/// TABLE_NAME table. Update(DbTransaction) binds parameters to these column names, so both
		/// must change together.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
	
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
	
			ds.Tables[TABLE_NAME].Columns.Add("StatusID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("StatusName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("IsDefault", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
			// This column is named allow_reg, not AllowReg, while the procedure parameter is
			// @allowReg. MapFrom reads allow_reg and Update binds @allowReg to it, so all three
			// names are tied.
			ds.Tables[TABLE_NAME].Columns.Add("allow_reg", typeof(bool));
	
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
	 		if (StatusID == null) dr["StatusID"] = DBNull.Value; else dr["StatusID"] = StatusID;
 			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
 			if (StatusName == null) dr["StatusName"] = DBNull.Value; else dr["StatusName"] = StatusName;
 			if (IsDefault == null) dr["IsDefault"] = DBNull.Value; else dr["IsDefault"] = IsDefault;
 			if (Descr == null) dr["Descr"] = DBNull.Value; else dr["Descr"] = Descr;
 			if (AllowReg == null) dr["allow_reg"] = DBNull.Value; else dr["allow_reg"] = AllowReg;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
	
		/// <summary>
		/// Reads columns by these exact names, including allow_reg. DBNull becomes null and other
		/// values go through Convert, so a stored 1 in IsDefault maps to true and 0 to false.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			StatusID = (dr["StatusID"] == DBNull.Value) ? null : Convert.ToString(dr["StatusID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value) ? null : Convert.ToString(dr["SchoolID"]);
			StatusName = (dr["StatusName"] == DBNull.Value) ? null : Convert.ToString(dr["StatusName"]);
			IsDefault = (dr["IsDefault"] == DBNull.Value) ? null : (bool?)Convert.ToBoolean(dr["IsDefault"]);
			Descr = (dr["Descr"] == DBNull.Value) ? null : Convert.ToString(dr["Descr"]);
			AllowReg = (dr["allow_reg"] == DBNull.Value) ? null : (bool?)Convert.ToBoolean(dr["allow_reg"]);
		}
	
		/// <summary>
		/// Returns one StudentStatusSetup per row of the TABLE_NAME table, in row order, or an
		/// empty array when that table has no rows. The table must carry the TABLE_NAME name before
		/// this is called.
		/// </summary>
		public static StudentStatusSetup[] MapFrom(DataSet ds)
		{
			List<StudentStatusSetup> studentStatusSetupCollection = new List<StudentStatusSetup>();
	
			if (ds == null)
				throw(new ApplicationException("Cannot map to dataset null."));
	
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return studentStatusSetupCollection.ToArray();
	
			if (ds.Tables[TABLE_NAME] == null)
				throw(new ApplicationException("Cannot find table [velveria].[StudentStatusSetup] in DataSet."));
	
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw(new ApplicationException("Table [velveria].[StudentStatusSetup] is empty."));
	
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				StudentStatusSetup studentStatusSetup = new StudentStatusSetup();
				studentStatusSetup.MapFrom(dr);
				studentStatusSetupCollection.Add(studentStatusSetup);
			}
	
			return studentStatusSetupCollection.ToArray();
		}
	
		#endregion
	
		#region C.R.U.D Methods
	     
		/// <summary>
		/// Calls the SELECT procedure with statusID then schoolID by position and maps the first
		/// row only. When no row is found it throws ApplicationException instead of returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StudentStatusSetup Get(string statusID, string schoolID)
		{
		    DataSet ds = new DataSet();
		    const string SP = "[velveria].StudentStatusSetup_SELECT";
		    Database db = DatabaseFactory.CreateDatabase();
		    DbCommand dbCommand = db.GetStoredProcCommand(SP, statusID, schoolID);
		    ds = db.ExecuteDataSet(dbCommand);
		
		    // row not found
		    if (ds == null || ds.Tables[0].Rows.Count == 0)
		       throw new ApplicationException("Could not get StudentStatusSetup ID:" + statusID.ToString()+ schoolID.ToString() + " from Database.");
		
		    ds.Tables[0].TableName = TABLE_NAME;
		
		    StudentStatusSetup studentStatusSetup = new StudentStatusSetup();
		    studentStatusSetup.MapFrom(ds.Tables[0].Rows[0]);
		    return studentStatusSetup;
		}
	
		/// <summary>
		/// Enterprise Library discovers the INSERT procedure's parameters and fills them from these
		/// values in declaration order, so the argument order statusID, schoolID, statusName,
		/// isDefault, descr, allowReg must match the procedure.
		/// </summary>
		public void Insert(string statusID, string schoolID, string statusName, bool? isDefault, string descr, bool? allowReg, DbTransaction transaction)
		{
			const string SP = "[velveria].StudentStatusSetup_INSERT";
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand(SP, statusID, schoolID, statusName, isDefault, descr, allowReg);
			// When a transaction is given, the command runs on its connection and the caller
			// decides whether to commit or roll back.
			if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
			
		}
	
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string statusID, string schoolID, string statusName, bool? isDefault, string descr, bool? allowReg)
		{
			Insert(statusID, schoolID, statusName, isDefault, descr, allowReg, (DbTransaction) null);
		}
		
		/// <summary>
		/// Inserts whatever the properties hold at call time.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(StatusID, SchoolID, StatusName, IsDefault, Descr, AllowReg, transaction);
		}
		
		
		public void Insert()
		{
			Insert((DbTransaction) null);
		}
	
		/// <summary>
		/// Parameters are discovered from the procedure and set by name, so order does not matter
		/// here but every name must exist or the indexer fails. A null bool? or string is assigned
		/// as DBNull.
		/// </summary>
		public static void Update(string statusID, string schoolID, string statusName, bool? isDefault, string descr, bool? allowReg, DbTransaction transaction)
		{
			const string SP = "[velveria].StudentStatusSetup_UPDATE";
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand(SP);
			// Discovery fetches the parameter list from the server on every call, before any
			// values are set.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@statusID"].Value = (object)statusID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@statusName"].Value = (object)statusName ?? DBNull.Value;
			// isDefault is boxed before ??: null yields a null object and is replaced by DBNull,
			// while false is sent as a boxed false and not as NULL.
			dbCommand.Parameters["@isDefault"].Value = (object)isDefault ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
			dbCommand.Parameters["@allowReg"].Value = (object)allowReg ?? DBNull.Value;
			
			if (transaction == null)
			db.ExecuteNonQuery(dbCommand);
			else
			db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string statusID, string schoolID, string statusName, bool? isDefault, string descr, bool? allowReg)
		{
			Update(statusID, schoolID, statusName, isDefault, descr, allowReg, (DbTransaction) null);
		}
		
		/// <summary>
		/// These static forms call the instance Update, so a null studentStatusSetup throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(StudentStatusSetup studentStatusSetup)
		{
			studentStatusSetup.Update();
		}
		
		public static void Update(StudentStatusSetup studentStatusSetup, DbTransaction transaction)
		{
			studentStatusSetup.Update(transaction);
		}
		
		/// <summary>
		/// Performs the update through a DataAdapter. Each discovered parameter is bound by
		/// SourceColumn to a MapTo column, and the adapter fills the parameters from the DataSet
		/// row when it executes.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].StudentStatusSetup_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@statusID"].SourceColumn = "StatusID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@statusName"].SourceColumn = "StatusName";
			dbCommand.Parameters["@isDefault"].SourceColumn = "IsDefault";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			// The parameter @allowReg binds to the column allow_reg, unlike the other five, whose
			// column names match the property names.
			dbCommand.Parameters["@allowReg"].SourceColumn = "allow_reg";
			ds = new DataSet();
			MapTo(ds);
		
			// The added row is first accepted, which makes it Unchanged, then marked Modified so
			// the adapter sends it through the update command. As an Added row it would need the
			// insert command, which is passed as null here.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
		
			// The non-transactional call supplies UpdateBehavior.Standard; the transactional
			// overload takes the transaction in that position instead.
			if (transaction == null)
			db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
			db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction) null);
		}
		
		/// <summary>
		/// statusID then schoolID are passed by position and must follow the DELETE procedure's
		/// parameter order. A given transaction is used for execution and is not committed here.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string statusID, string schoolID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].StudentStatusSetup_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP, statusID, schoolID);
		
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
		public static void Delete(string statusID, string schoolID)
		{
			Delete(statusID, schoolID, (DbTransaction) null);
		}
		
		/// <summary>
		/// Deletes by the object's own StatusID and SchoolID, ignoring every other property.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].StudentStatusSetup_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP, StatusID, SchoolID);
		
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

		/// <summary>
		/// The six criteria go to the SEARCH procedure by position, and how nulls are treated there
		/// is up to the procedure.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StudentStatusSetup[] Search(string statusID, string schoolID, string statusName, bool? isDefault, string descr, bool? allowReg)
 		{
		    const string SP = "[velveria].StudentStatusSetup_SEARCH";
		    DataSet ds = new DataSet();
		    Database db = DatabaseFactory.CreateDatabase();
		    DbCommand dbCommand = db.GetStoredProcCommand(SP, statusID, schoolID, statusName, isDefault, descr, allowReg);
		    ds = db.ExecuteDataSet(dbCommand);
		    // Needed because MapFrom(DataSet) finds the table only by TABLE_NAME.
		    ds.Tables[0].TableName = TABLE_NAME;
		    return MapFrom(ds);
		}

		/// <summary>
		/// Uses an instance as the filter, copying each property into the matching criterion; a
		/// null searchObject throws NullReferenceException.
		/// </summary>
		public static StudentStatusSetup[] Search(StudentStatusSetup searchObject)
		{
			return Search(searchObject.StatusID, searchObject.SchoolID, searchObject.StatusName, searchObject.IsDefault, searchObject.Descr, searchObject.AllowReg);
		}

		/// <summary>
		/// Default select for data-bound tools, passing null for all six criteria.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StudentStatusSetup[] Search()
		{
			return Search(null, null, null, null, null, null);
		}

		#endregion

	}
}
