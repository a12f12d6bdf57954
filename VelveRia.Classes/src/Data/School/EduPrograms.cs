/*
 * Maps rows of the EduPrograms table to objects and back, and runs its select, insert, update,
 * delete and search stored procedures. Reads go through ExecuteDataSet, and MapFrom turns each
 * returned row into an instance, with DBNull becoming null. The instance Update goes the other
 * way. MapTo builds a one-row DataSet, the row is marked Modified, and UpdateDataSet fills the
 * procedure's parameters from its columns by SourceColumn. Every write accepts an optional
 * DbTransaction; the overloads without one pass null, and the command then runs outside any
 * transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Data access for one row of [velveria].[EduPrograms]. The DataObject attributes let ASP.NET
	/// data-source controls find the Select, Insert, Update and Delete methods. Every call creates
	/// its own database from the default configuration.
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class EduPrograms
	{

		#region Private Variables

		/// <summary>
		/// Used as the DataTable name that MapTo creates and that MapFrom(DataSet) and
		/// UpdateDataSet look up; Get and Search rename the first result table to this value.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[EduPrograms]";

		/// <summary>
		/// Backing fields for the five columns; null stands for a database NULL in both mapping
		/// directions.
		/// </summary>
		private string _schoolID;
		private string _programID;
		private string _programName;
		private string _programCode;
		private string _idFormat;

		#endregion

		#region Public Properties

		/// <summary>
		/// SchoolID and ProgramID together form the key passed to the select and delete procedures.
		/// </summary>
		public string SchoolID
		{
			set { _schoolID = value; }
			get { return _schoolID; }
		}
		public string ProgramID
		{
			set { _programID = value; }
			get { return _programID; }
		}
		public string ProgramName
		{
			set { _programName = value; }
			get { return _programName; }
		}
		public string ProgramCode
		{
			set { _programCode = value; }
			get { return _programCode; }
		}
		public string IDFormat
		{
			set { _idFormat = value; }
			get { return _idFormat; }
		}

		#endregion

		#region Construction

		public EduPrograms()
		{
		}

		#endregion

		#region Mapping Functions

		/// <summary>
		/// Builds a five-column table with one row from the current property values, for use by the
		/// instance Update.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			// Columns are added without checking for existing ones, so the DataSet must not
			// already hold them; these names must match the SourceColumn values set in Update.
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ProgramID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ProgramName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ProgramCode", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("IDFormat", typeof(string));

			// Each null property is written as DBNull, the DataRow form of a database NULL.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (this.SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;

			if (this.ProgramID == null)
				dr["ProgramID"] = System.DBNull.Value;
			else
				dr["ProgramID"] = this.ProgramID;

			if (this.ProgramName == null)
				dr["ProgramName"] = System.DBNull.Value;
			else
				dr["ProgramName"] = this.ProgramName;

			if (this.ProgramCode == null)
				dr["ProgramCode"] = System.DBNull.Value;
			else
				dr["ProgramCode"] = this.ProgramCode;

			if (this.IDFormat == null)
				dr["IDFormat"] = System.DBNull.Value;
			else
				dr["IDFormat"] = this.IDFormat;

			// The row is added in the Added state; Update changes that state before saving.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies one result row into this instance, turning DBNull into null and any other value
		/// into its string form; the row must contain all five named columns or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["SchoolID"] != System.DBNull.Value)
				this.SchoolID = Convert.ToString(dr["SchoolID"]);
			else
				this.SchoolID = null;

			if (dr["ProgramID"] != System.DBNull.Value)
				this.ProgramID = Convert.ToString(dr["ProgramID"]);
			else
				this.ProgramID = null;

			if (dr["ProgramName"] != System.DBNull.Value)
				this.ProgramName = Convert.ToString(dr["ProgramName"]);
			else
				this.ProgramName = null;

			if (dr["ProgramCode"] != System.DBNull.Value)
				this.ProgramCode = Convert.ToString(dr["ProgramCode"]);
			else
				this.ProgramCode = null;

			if (dr["IDFormat"] != System.DBNull.Value)
				this.IDFormat = Convert.ToString(dr["IDFormat"]);
			else
				this.IDFormat = null;

		}

		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new instance; a null DataSet raises
		/// ApplicationException.
		/// </summary>
		public static EduPrograms[] MapFrom(DataSet ds)
		{
			System.Collections.Generic.List<EduPrograms> list = new System.Collections.Generic.List<EduPrograms>();

			if (ds == null)
				throw new System.ApplicationException(@"Cannot map to dataset null.");

			// An existing table with no rows gives an empty array, not an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException(@"Cannot find table [velveria].[EduPrograms] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException(@"Table [velveria].[EduPrograms] is empty.");

			// One instance per row, in result order; a three-row table yields a three-element
			// array.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				EduPrograms temp = new EduPrograms();
				temp.MapFrom(dr);
				list.Add(temp);
			}

			return list.ToArray();
		}

		#endregion

		#region Dynamic Functions

		#region Static Functions

		/// <summary>
		/// Loads the single row for the given key through the select procedure.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static EduPrograms Get(string schoolID, string programID)
		{
			EduPrograms ret = new EduPrograms();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_SELECT";
			// Values are matched to the procedure parameters by position, so schoolID must come
			// before programID.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, programID);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// Only a missing or empty result throws; if several rows come back, only the first is
			// mapped. The message joins the IDs with no separator, so "S1" and "P7" give "S1P7",
			// and both must be non-null to build it.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get EduPrograms ID:" + schoolID.ToString() + programID.ToString() + @" from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			ret.MapFrom(ds.Tables[0].Rows[0]);

			return ret;
		}

		/// <summary>
		/// Runs the insert procedure with the five values in parameter order and discards the
		/// scalar it returns; as an instance method it needs an EduPrograms object even when every
		/// value is passed in.
		/// </summary>
		public void Insert(string schoolID, string programID, string programName, string programCode, string idFormat, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, programID, programName, programCode, idFormat);

			// A null transaction runs the command on its own; otherwise it joins the caller's
			// transaction, which the caller must commit or roll back.
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string programID, string programName, string programCode, string idFormat)
		{
			Insert(schoolID, programID, programName, programCode, idFormat, null);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Inserts this object's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SchoolID, this.ProgramID, this.ProgramName, this.ProgramCode, this.IDFormat, transaction);
		}

		public void Insert()
		{
			Insert((DbTransaction)null);
		}
		#endregion

		#region Static Functions

		public static void Update(string schoolID, string programID, string programName, string programCode, string idFormat, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			// DiscoverParameters asks the database for the procedure's parameter list, one extra
			// round trip per call.
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@programID"].Value = programID;
			// The three non-key values fall back to DBNull when null so they are sent as SQL NULL;
			// the two keys are assigned as given.
			dbCommand.Parameters["@programName"].Value = (object)programName ?? DBNull.Value;
			dbCommand.Parameters["@programCode"].Value = (object)programCode ?? DBNull.Value;
			dbCommand.Parameters["@idFormat"].Value = (object)idFormat ?? DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);

		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string programID, string programName, string programCode, string idFormat)
		{
			Update(schoolID, programID, programName, programCode, idFormat, null);
		}

		/// <summary>
		/// Forwards to the instance Update; a null argument throws NullReferenceException.
		/// </summary>
		public static void Update(EduPrograms eduPrograms)
		{
			eduPrograms.Update();
		}

		public static void Update(EduPrograms eduPrograms, DbTransaction transaction)
		{
			eduPrograms.Update(transaction);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Saves this object by sending a one-row DataSet through UpdateDataSet with only an update
		/// command supplied.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			// SourceColumn tells UpdateDataSet which DataRow column fills each parameter; the
			// names must equal the ones MapTo creates.
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@programID"].SourceColumn = "ProgramID";
			dbCommand.Parameters["@programName"].SourceColumn = "ProgramName";
			dbCommand.Parameters["@programCode"].SourceColumn = "ProgramCode";
			dbCommand.Parameters["@idFormat"].SourceColumn = "IDFormat";

			DataSet ds = new DataSet();
			MapTo(ds);
			// MapTo leaves the row Added, which UpdateDataSet would route to the insert command,
			// passed here as null. AcceptChanges makes the row Unchanged and SetModified then
			// marks it Modified, so the update command runs for it.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Without a transaction the Standard update behavior is used; otherwise the update
			// runs inside the given transaction.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		#endregion

		#region Static Functions

		/// <summary>
		/// Removes the row keyed by schoolID and programID, passed by position to the delete
		/// procedure.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string programID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, programID);

			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string programID)
		{
			Delete(schoolID, programID, null);
		}

		#endregion

		#region Instance Functions

		/// <summary>
		/// Uses only this object's two key properties; the other properties play no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.SchoolID, this.ProgramID);

			if (transaction != null)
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
			this.Delete((DbTransaction)null);
		}

		#endregion
		#region Search Functions

		/// <summary>
		/// Passes all five criteria by position, then renames the first result table to TABLE_NAME
		/// because MapFrom(DataSet) finds it by that name.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static EduPrograms[] Search(string schoolID, string programID, string programName, string programCode, string idFormat)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = @"[velveria].EduPrograms_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, programID, programName, programCode, idFormat);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the object's properties as criteria; a null searchObject throws
		/// NullReferenceException.
		/// </summary>
		public static EduPrograms[] Search(EduPrograms searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.ProgramID, searchObject.ProgramName, searchObject.ProgramCode, searchObject.IDFormat);
		}

		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static EduPrograms[] Search()
		{
			// Passes null for every criterion.
			return Search(null, null, null, null, null);
		}

		#endregion

		#endregion

	}
}
