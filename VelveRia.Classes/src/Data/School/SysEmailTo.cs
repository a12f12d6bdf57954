/*
 * Carries one row of mail recipients for a kind of message between the SysEmailTo stored
 * procedures and this object. Get reads through the SELECT procedure and MapFrom, and Insert
 * passes the properties by position. Update sends a one-row DataSet built by MapTo through the
 * UPDATE procedure, with the row marked modified.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
	#region SysEmailTo
	/// <summary>
	/// Record for one row of [velveria].[SysEmailTo]: the addresses that mail of one kind (RecID,
	/// such as err or btnPardon) goes to.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class SysEmailTo
	{
		#region Constants
		/// <summary>
		/// MapTo names its table with this, and UpdateDataSet in Update looks the table up by it,
		/// so the two must agree.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[SysEmailTo]";
		#endregion

		#region Properties
		private string _recID;
		/// <summary>
		/// PrimaryKey
		/// </summary>
		public string RecID
		{
			get { return this._recID; }
			set { this._recID = value; }
		}

		private string _email;
		public string Email
		{
			get { return this._email; }
			set { this._email = value; }
		}

		private string _instEmail;
		public string InstEmail
		{
			get { return this._instEmail; }
			set { this._instEmail = value; }
		}

		private string _description;
		public string Description
		{
			get { return this._description; }
			set { this._description = value; }
		}

		private bool? _defAccount;
		public bool? DefAccount
		{
			get { return this._defAccount; }
			set { this._defAccount = value; }
		}
		#endregion

		#region Methods
		/// <summary>
		/// Builds the five columns and one row from the properties. It must get a DataSet that
		/// lacks these columns, since a repeated column name throws DuplicateNameException. For
		/// instance DefAccount = null stores DBNull, while a non-null InstEmail is stored as the
		/// same text.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("RecID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("InstEmail", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("DefAccount", typeof(System.Boolean));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (RecID == null) dr["RecID"] = DBNull.Value; else dr["RecID"] = RecID;
			if (Email == null) dr["Email"] = DBNull.Value; else dr["Email"] = Email;
			if (InstEmail == null) dr["InstEmail"] = DBNull.Value; else dr["InstEmail"] = InstEmail;
			if (Description == null) dr["Description"] = DBNull.Value; else dr["Description"] = Description;
			if (DefAccount == null) dr["DefAccount"] = DBNull.Value; else dr["DefAccount"] = DefAccount;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}// end of MapTo(...)

		/// <summary>
		/// Each column is read by name and must be present. DBNull maps back to null, text goes
		/// through Convert.ToString, and DefAccount goes through Convert.ToBoolean, which throws
		/// FormatException on text that is not a Boolean.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["RecID"] == DBNull.Value) RecID = null;
			else RecID = Convert.ToString(dr["RecID"]);

			if (dr["Email"] == DBNull.Value) Email = null;
			else Email = Convert.ToString(dr["Email"]);

			if (dr["InstEmail"] == DBNull.Value) InstEmail = null;
			else InstEmail = Convert.ToString(dr["InstEmail"]);

			if (dr["Description"] == DBNull.Value) Description = null;
			else Description = Convert.ToString(dr["Description"]);

			if (dr["DefAccount"] == DBNull.Value) DefAccount = null;
			else DefAccount = Convert.ToBoolean(dr["DefAccount"]);

		}// end of MapFrom(...)
		#endregion

		#region Select
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static SysEmailTo Get(string recID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SysEmailTo_SELECT";
			// recID is the procedure's only value, bound by position, and the configured default
			// database is opened.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { recID });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// A result without rows throws ApplicationException naming the RecID, and a result
			// without any table fails on Tables[0] before that. Extra rows are ignored.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get SysEmailTo ID:" + recID + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;

			SysEmailTo entity = new SysEmailTo();
			entity.MapFrom(ds.Tables[0].Rows[0]);

			return entity;
		}// end of Get(...)
		#endregion

		#region Insert
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert()
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SysEmailTo_INSERT";
			// The value order RecID, Email, InstEmail, Description, DefAccount must match the
			// INSERT procedure's parameters. Any returned scalar is ignored.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { this.RecID, this.Email, this.InstEmail, this.Description, this.DefAccount });
			database.ExecuteScalar(dbCommand);
		}// end of Insert(...)
		#endregion

		#region Update
		/// <summary>
		/// Throws DBConcurrencyException when no row has this RecID, which the callers take as the
		/// sign to insert it instead.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public void Update()
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SysEmailTo_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// The server supplies the parameters, so the five names below must be exactly those
			// the UPDATE procedure declares.
			database.DiscoverParameters(dbCommand);
			// Each parameter takes its value from the MapTo column named here when the adapter
			// runs the command.
			dbCommand.Parameters["@recID"].SourceColumn = "RecID";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@instEmail"].SourceColumn = "InstEmail";
			dbCommand.Parameters["@description"].SourceColumn = "Description";
			dbCommand.Parameters["@defAccount"].SourceColumn = "DefAccount";
			DataSet dataSet = new DataSet();
			MapTo(dataSet);
			// Without AcceptChanges the row would stay Added and SetModified would throw
			// InvalidOperationException. Once marked Modified, the row goes to the update command,
			// the only one supplied.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();
			database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
		}// end of Update(...)
		#endregion
	}// end of SysEmailTo
	#endregion
}
