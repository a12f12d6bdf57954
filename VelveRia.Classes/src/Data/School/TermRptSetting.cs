/*
 * Maps rows of the TermRptSetting table, keyed by a nullable Id, to TermRptSetting objects and
 * back. It runs the table's stored procedures for select, insert, update, delete and search
 * through the Enterprise Library DatabaseFactory. Reads fill a DataSet that MapFrom turns into
 * objects. The instance Update builds a one-row DataSet with MapTo and sends it through
 * UpdateDataSet. Each write method has a form that takes a DbTransaction and a shorter form that
 * passes null, which runs the command outside any transaction.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Linq;
using System.Linq.Expressions;
using System.Web;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
	#region TermRptSetting
	/// <summary>
	/// Record for one row of [velveria].[TermRptSetting]. DataObject lets data-source controls bind
	/// to the methods marked with DataObjectMethod.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class TermRptSetting
	{
		#region Constants
		/// <summary>
		/// Name of the DataTable that MapTo builds and that MapFrom(DataSet) looks up; Get and
		/// Search rename their first result table to it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[TermRptSetting]";
		#endregion

		#region Properties
		private int? _id;
		/// <summary>
		/// PrimaryKey
		/// </summary>
		public int? Id
		{
			get { return this._id; }
			set { this._id = value; }
		}

		private string _repID;
		public string RepID
		{
			get { return this._repID; }
			set { this._repID = value; }
		}

		private bool? _genExam;
		public bool? GenExam
		{
			get { return this._genExam; }
			set { this._genExam = value; }
		}

		#endregion

		#region Methods
		/// <summary>
		/// Adds the ID, RepID and GenExam columns and one row of this object's values, writing null
		/// properties as DBNull. The column names must match the SourceColumn names in
		/// Update(DbTransaction), and the table must not already hold these columns, or Columns.Add
		/// throws.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("ID", typeof(System.Int32));
			ds.Tables[TABLE_NAME].Columns.Add("RepID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("GenExam", typeof(System.Boolean));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (Id == null) dr["ID"] = DBNull.Value; else dr["ID"] = Id;
			if (RepID == null) dr["RepID"] = DBNull.Value; else dr["RepID"] = RepID;
			if (GenExam == null) dr["GenExam"] = DBNull.Value; else dr["GenExam"] = GenExam;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}// end of MapTo(...)

		/// <summary>
		/// Reads each column by name and turns DBNull into null. GenExam goes through
		/// Convert.ToBoolean, so a stored bit of 1 becomes true.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["ID"] == DBNull.Value) Id = null;
			else Id = Convert.ToInt32(dr["ID"]);

			if (dr["RepID"] == DBNull.Value) RepID = null;
			else RepID = Convert.ToString(dr["RepID"]);

			if (dr["GenExam"] == DBNull.Value) GenExam = null;
			else GenExam = Convert.ToBoolean(dr["GenExam"]);

		}// end of MapFrom(...)

		/// <summary>
		/// Returns one TermRptSetting per row of the table named TABLE_NAME, in row order; the
		/// caller must first rename the result table, as Search does.
		/// </summary>
		public static TermRptSetting[] MapFrom(DataSet ds)
		{
			List<TermRptSetting> al = new List<TermRptSetting>();

			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return al.ToArray();
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[TermRptSetting] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[TermRptSetting] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				TermRptSetting entity = new TermRptSetting();
				entity.MapFrom(dr);
				al.Add(entity);
			}
			return al.ToArray();
		}// end of MapFrom(...)
		#endregion

		#region Select
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static TermRptSetting Get(int id)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_SELECT";
			// GetStoredProcCommand discovers the procedure's parameters and assigns the values in
			// order; here the single id fills the first parameter.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { id });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// A missing row throws; id 42 gives "Could not get TermRptSetting ID:42 from
			// Database.". Only the first returned row is mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get TermRptSetting ID:" + id.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;

			TermRptSetting entity = new TermRptSetting();
			entity.MapFrom(ds.Tables[0].Rows[0]);

			return entity;
		}// end of Get(...)
		#endregion

		#region Insert
		/// <summary>
		/// Passes the id to the insert procedure with the other values, runs it with ExecuteScalar,
		/// and discards the returned value.
		/// </summary>
		public void Insert(int? id, string repID, bool? genExam, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { id, repID, genExam });
			if (transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}// end of Insert(...)

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(int? id, string repID, bool? genExam)
		{
			Insert(id, repID, genExam, null);
		}// end of Insert(...)

		public void Insert(DbTransaction transaction)
		{
			Insert(this.Id, this.RepID, this.GenExam, transaction);
		}// end of Insert(...)

		public void Insert()
		{
			Insert(null);
		}// end of Insert(...)
		#endregion

		#region Update
		/// <summary>
		/// Fills parameters by name after discovery, so their order does not matter; all three
		/// values, id included, become DBNull when null.
		/// </summary>
		public static void Update(int? id, string repID, bool? genExam, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@id"].Value = (object)id ?? DBNull.Value;
			dbCommand.Parameters["@repID"].Value = (object)repID ?? DBNull.Value;
			dbCommand.Parameters["@genExam"].Value = (object)genExam ?? DBNull.Value;
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}// end of Update(...)

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(int? id, string repID, bool? genExam)
		{
			Update(id, repID, genExam, null);
		}// end of Update(...)

		public static void Update(TermRptSetting termRptSetting)
		{
			termRptSetting.Update();
		}// end of Update(...)

		public static void Update(TermRptSetting termRptSetting, DbTransaction transaction)
		{
			termRptSetting.Update(transaction);
		}// end of Update(...)

		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			// SourceColumn ties each parameter to the column of the same name that MapTo creates;
			// UpdateDataSet reads the values from there.
			dbCommand.Parameters["@id"].SourceColumn = "ID";
			dbCommand.Parameters["@repID"].SourceColumn = "RepID";
			dbCommand.Parameters["@genExam"].SourceColumn = "GenExam";
			DataSet dataSet = new DataSet();
			MapTo(dataSet);
			// AcceptChanges makes the added row Unchanged, which SetModified requires. The
			// Modified state then routes the row to the update command rather than the null insert
			// command.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();
			if (transaction == null) database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, transaction);
		}// end of Update(...)

		public void Update()
		{
			// The cast picks this overload, because a bare null also matches the static
			// Update(TermRptSetting) and the call would not compile.
			this.Update((DbTransaction)null);
		}// end of Update(...)
		#endregion

		#region Delete
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(int? id, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { id });
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}// end of Delete(...)

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(int? id)
		{
			Delete(id, null);
		}// end of Delete(...)

		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_DELETE";
			// Deletes by the object's current Id; a null Id is passed to the procedure as it is.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { Id });
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}

		}// end of Delete(...)

		public void Delete()
		{
			// The cast is needed because a bare null matches both this overload and the static
			// Delete(int?).
			Delete((DbTransaction)null);
		}// end of Delete(...)
		#endregion

		#region Search
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static TermRptSetting[] Search(int? id, string repID, bool? genExam)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].TermRptSetting_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { id, repID, genExam });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// Naming the first result table lets MapFrom(DataSet) find it by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}// end of Search(...)

		public static TermRptSetting[] Search(TermRptSetting searchObject)
		{
			// Every property of searchObject is used as a filter, null ones included.
			return Search(searchObject.Id, searchObject.RepID, searchObject.GenExam);
		}// end of Search(...)

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static TermRptSetting[] Search()
		{
			// Passes null for all three filters; what they match is decided by the SEARCH
			// procedure.
			return Search(null, null, null);
		}// end of Search(...)
		#endregion
	}// end of TermRptSetting
	#endregion
}
