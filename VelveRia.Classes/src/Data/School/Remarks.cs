/*
 * Maps a remark record between this object and a DataSet row, and wraps the Remarks stored
 * procedures for get, search, insert, update and delete through an Enterprise Library Database
 * made by DatabaseFactory. Reads return a DataSet whose first table is renamed to TABLE_NAME so
 * the row mappers can find it by name. Insert, delete and search hand their values to
 * GetStoredProcCommand by position, while the update paths discover the procedure's parameters and
 * fill them by name. The instance Update builds a one-row DataSet with MapTo and sends it through
 * UpdateDataSet. Every write has an overload taking a DbTransaction, used for execution when it is
 * not null.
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
	/// DataObject, together with the DataObjectMethod marks below, lets design-time data source
	/// tools list this class and pick its default select, insert, update and delete methods.
	/// </summary>
	[DataObject]
	[Serializable()]
	public class Remarks
	{
		#region Data
	
		private string _remarkID;
		private string _schoolID;
		private string _remarkName;
		private string _descr;
		/// <summary>
		/// Nullable, so a database NULL comes back as null rather than false, and MapTo writes null
		/// back as DBNull.
		/// </summary>
		private bool? _reportshow;
		private string _classGroupID;
		private bool? _canEdit;
	
		public string RemarkID { get { return _remarkID; } set { _remarkID = value; } }
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		public string RemarkName { get { return _remarkName; } set { _remarkName = value; } }
		public string Descr { get { return _descr; } set { _descr = value; } }
		public bool? Reportshow { get { return _reportshow; } set { _reportshow = value; } }
		public string ClassGroupID { get { return _classGroupID; } set { _classGroupID = value; } }
		public bool? CanEdit { get { return _canEdit; } set { _canEdit = value; } }
	
		#endregion
	
		#region DataSet Mapping
	
		/// <summary>
		/// Name of the table that MapTo creates for updates and that MapFrom(DataSet) looks up;
		/// readers rename the returned first table to this before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Remarks]";
	
		/// <summary>
		/// Adds the seven columns and one row of the current property values, with null turned into
		/// DBNull, to the TABLE_NAME table. These column names are the SourceColumn targets in
		/// Update(DbTransaction), including the lower-case canEdit, so a rename here must be made
		/// there too.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
	
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
	
			ds.Tables[TABLE_NAME].Columns.Add("RemarkID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("RemarkName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Reportshow", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("ClassGroupID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("canEdit", typeof(bool));
	
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
	 		if (RemarkID == null) dr["RemarkID"] = DBNull.Value; else dr["RemarkID"] = RemarkID;
 			if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
 			if (RemarkName == null) dr["RemarkName"] = DBNull.Value; else dr["RemarkName"] = RemarkName;
 			if (Descr == null) dr["Descr"] = DBNull.Value; else dr["Descr"] = Descr;
 			if (Reportshow == null) dr["Reportshow"] = DBNull.Value; else dr["Reportshow"] = Reportshow;
 			if (ClassGroupID == null) dr["ClassGroupID"] = DBNull.Value; else dr["ClassGroupID"] = ClassGroupID;
 			if (CanEdit == null) dr["canEdit"] = DBNull.Value; else dr["canEdit"] = CanEdit;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
	
		/// <summary>
		/// Reads columns by these exact names, canEdit in lower case. DBNull becomes null and any
		/// other value goes through Convert, so an integer 1 in Reportshow maps to true and 0 to
		/// false.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			RemarkID = (dr["RemarkID"] == DBNull.Value) ? null : Convert.ToString(dr["RemarkID"]);
			SchoolID = (dr["SchoolID"] == DBNull.Value) ? null : Convert.ToString(dr["SchoolID"]);
			RemarkName = (dr["RemarkName"] == DBNull.Value) ? null : Convert.ToString(dr["RemarkName"]);
			Descr = (dr["Descr"] == DBNull.Value) ? null : Convert.ToString(dr["Descr"]);
			Reportshow = (dr["Reportshow"] == DBNull.Value) ? null : (bool?)Convert.ToBoolean(dr["Reportshow"]);
			ClassGroupID = (dr["ClassGroupID"] == DBNull.Value) ? null : Convert.ToString(dr["ClassGroupID"]);
			CanEdit = (dr["canEdit"] == DBNull.Value) ? null : (bool?)Convert.ToBoolean(dr["canEdit"]);
		}
	
		/// <summary>
		/// Builds one Remarks per row of the TABLE_NAME table, in row order, and returns an empty
		/// array when that table has no rows. The table must already carry the TABLE_NAME name,
		/// which Search ensures by renaming the result.
		/// </summary>
		public static Remarks[] MapFrom(DataSet ds)
		{
			List<Remarks> remarksCollection = new List<Remarks>();
	
			if (ds == null)
				throw(new ApplicationException("Cannot map to dataset null."));
	
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return remarksCollection.ToArray();
	
			if (ds.Tables[TABLE_NAME] == null)
				throw(new ApplicationException("Cannot find table [velveria].[Remarks] in DataSet."));
	
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw(new ApplicationException("Table [velveria].[Remarks] is empty."));
	
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Remarks remarks = new Remarks();
				remarks.MapFrom(dr);
				remarksCollection.Add(remarks);
			}
	
			return remarksCollection.ToArray();
		}
	
		#endregion
	
		#region C.R.U.D Methods
	     
		/// <summary>
		/// Runs the SELECT procedure with remarkID then schoolID by position and maps only the
		/// first returned row. When no row comes back it throws ApplicationException instead of
		/// returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Remarks Get(string remarkID, string schoolID)
		{
		    DataSet ds = new DataSet();
		    const string SP = "[velveria].Remarks_SELECT";
		    Database db = DatabaseFactory.CreateDatabase();
		    DbCommand dbCommand = db.GetStoredProcCommand(SP, remarkID, schoolID);
		    ds = db.ExecuteDataSet(dbCommand);
		
		    // row not found
		    if (ds == null || ds.Tables[0].Rows.Count == 0)
		       throw new ApplicationException("Could not get Remarks ID:" + remarkID.ToString()+ schoolID.ToString() + " from Database.");
		
		    ds.Tables[0].TableName = TABLE_NAME;
		
		    Remarks remarks = new Remarks();
		    remarks.MapFrom(ds.Tables[0].Rows[0]);
		    return remarks;
		}
	
		/// <summary>
		/// GetStoredProcCommand with values makes Enterprise Library discover the procedure's
		/// parameters and assign these values in declaration order, so this argument order must
		/// match the INSERT procedure. The values come only from the arguments, not from the
		/// instance.
		/// </summary>
		public void Insert(string remarkID, string schoolID, string remarkName, string descr, bool? reportshow, string classGroupID, bool? canEdit, DbTransaction transaction)
		{
			const string SP = "[velveria].Remarks_INSERT";
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand(SP, remarkID, schoolID, remarkName, descr, reportshow, classGroupID, canEdit);
			// With a transaction the command runs on that transaction's connection, and committing
			// or rolling back stays with the caller.
			if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
			
		}
	
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string remarkID, string schoolID, string remarkName, string descr, bool? reportshow, string classGroupID, bool? canEdit)
		{
			Insert(remarkID, schoolID, remarkName, descr, reportshow, classGroupID, canEdit, (DbTransaction) null);
		}
		
		/// <summary>
		/// Writes the property values as they stand at the time of the call.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(RemarkID, SchoolID, RemarkName, Descr, Reportshow, ClassGroupID, CanEdit, transaction);
		}
		
		
		public void Insert()
		{
			Insert((DbTransaction) null);
		}
	
		/// <summary>
		/// Parameters are found by name after discovery, so every @ name must exist in the
		/// procedure. Null values go in as DBNull.
		/// </summary>
		public static void Update(string remarkID, string schoolID, string remarkName, string descr, bool? reportshow, string classGroupID, bool? canEdit, DbTransaction transaction)
		{
			const string SP = "[velveria].Remarks_UPDATE";
			Database db = DatabaseFactory.CreateDatabase();
			DbCommand dbCommand = db.GetStoredProcCommand(SP);
			// Discovery asks the server for the procedure's parameter list before the update runs,
			// so each call costs an extra round trip.
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@remarkID"].Value = (object)remarkID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@remarkName"].Value = (object)remarkName ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
			// The nullable bool is boxed first: a null reportshow becomes a null object and ??
			// substitutes DBNull, while true goes in as a plain boxed bool.
			dbCommand.Parameters["@reportshow"].Value = (object)reportshow ?? DBNull.Value;
			dbCommand.Parameters["@classGroupID"].Value = (object)classGroupID ?? DBNull.Value;
			dbCommand.Parameters["@canEdit"].Value = (object)canEdit ?? DBNull.Value;
			
			if (transaction == null)
			db.ExecuteNonQuery(dbCommand);
			else
			db.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string remarkID, string schoolID, string remarkName, string descr, bool? reportshow, string classGroupID, bool? canEdit)
		{
			Update(remarkID, schoolID, remarkName, descr, reportshow, classGroupID, canEdit, (DbTransaction) null);
		}
		
		/// <summary>
		/// Both static forms forward to the instance Update, so a null remarks argument throws
		/// NullReferenceException.
		/// </summary>
		public static void Update(Remarks remarks)
		{
			remarks.Update();
		}
		
		public static void Update(Remarks remarks, DbTransaction transaction)
		{
			remarks.Update(transaction);
		}
		
		/// <summary>
		/// Updates through a DataAdapter instead of setting parameter values: each discovered
		/// parameter gets a SourceColumn naming the MapTo column for the same field, and the
		/// adapter copies values from the row into the parameters when it executes.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds;
			
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].Remarks_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@remarkID"].SourceColumn = "RemarkID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@remarkName"].SourceColumn = "RemarkName";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			dbCommand.Parameters["@reportshow"].SourceColumn = "Reportshow";
			dbCommand.Parameters["@classGroupID"].SourceColumn = "ClassGroupID";
			dbCommand.Parameters["@canEdit"].SourceColumn = "canEdit";
			ds = new DataSet();
			MapTo(ds);
		
			// AcceptChanges moves the newly added row from Added to Unchanged, and SetModified
			// then marks it Modified, so the adapter runs the update command for it. Left as
			// Added, the row would need the insert command, which is passed as null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
		
			// UpdateBehavior.Standard is given only on the path without a transaction; the
			// transactional overload takes the transaction in that position.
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
		/// Passes remarkID then schoolID by position, so their order must match the DELETE
		/// procedure's parameters. A given transaction is used for execution and left open for the
		/// caller.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string remarkID, string schoolID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].Remarks_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP, remarkID, schoolID);
		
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
		public static void Delete(string remarkID, string schoolID)
		{
			Delete(remarkID, schoolID, (DbTransaction) null);
		}
		
		/// <summary>
		/// Takes the key from the object's own RemarkID and SchoolID; no other property is used.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			const string SP = "[velveria].Remarks_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(SP, RemarkID, SchoolID);
		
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
		/// All seven criteria go to the SEARCH procedure by position, and how null criteria filter
		/// is decided by the procedure. The first result table is renamed because MapFrom(DataSet)
		/// finds it only by TABLE_NAME.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Remarks[] Search(string remarkID, string schoolID, string remarkName, string descr, bool? reportshow, string classGroupID, bool? canEdit)
 		{
		    const string SP = "[velveria].Remarks_SEARCH";
		    DataSet ds = new DataSet();
		    Database db = DatabaseFactory.CreateDatabase();
		    DbCommand dbCommand = db.GetStoredProcCommand(SP, remarkID, schoolID, remarkName, descr, reportshow, classGroupID, canEdit);
		    ds = db.ExecuteDataSet(dbCommand);
		    ds.Tables[0].TableName = TABLE_NAME;
		    return MapFrom(ds);
		}

		/// <summary>
		/// Uses an instance as the filter, copying each property into the matching criterion; a
		/// null searchObject throws NullReferenceException.
		/// </summary>
		public static Remarks[] Search(Remarks searchObject)
		{
			return Search(searchObject.RemarkID, searchObject.SchoolID, searchObject.RemarkName, searchObject.Descr, searchObject.Reportshow, searchObject.ClassGroupID, searchObject.CanEdit);
		}

		/// <summary>
		/// Default select for data-bound tools, passing null for every criterion.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Remarks[] Search()
		{
			return Search(null, null, null, null, null, null, null);
		}

		#endregion

	}
}
