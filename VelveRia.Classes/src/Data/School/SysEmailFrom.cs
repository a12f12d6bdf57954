/*
 * Carries one mail-account row between the SysEmailFrom stored procedures and this object. Get
 * runs the SELECT procedure and fills a new object through MapFrom. Insert hands the properties to
 * the INSERT procedure by position. Update builds a one-row DataSet through MapTo, marks that row
 * modified and lets the data adapter send it through the UPDATE procedure. Each call opens the
 * configured default database and shares no state beyond the object's own fields.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
namespace VelveRia.Classes.Data.School
{
	#region SysEmailFrom
	/// <summary>
	/// Record for one row of [velveria].[SysEmailFrom]: an outgoing mail account, keyed by RecID. The
	/// password is stored as SysUsers.encryptText gives it.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class SysEmailFrom
	{
		#region Constants
		/// <summary>
		/// MapTo names the table it builds with this, and UpdateDataSet in Update looks the table
		/// up by it, so the two must stay equal.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[SysEmailFrom]";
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

		private string _password;
		public string Password
		{
			get { return this._password; }
			set { this._password = value; }
		}

		private string _host;
		public string Host
		{
			get { return this._host; }
			set { this._host = value; }
		}

		private string _displayName;
		public string DisplayName
		{
			get { return this._displayName; }
			set { this._displayName = value; }
		}

		private string _port;
		public string Port
		{
			get { return this._port; }
			set { this._port = value; }
		}

		/// <summary>
		/// Null stands for no value and travels as DBNull, that is SQL NULL, in both directions.
		/// </summary>
		private bool? _enSSL;
		public bool? EnSSL
		{
			get { return this._enSSL; }
			set { this._enSSL = value; }
		}

		private bool? _defAcc;
		public bool? DefAcc
		{
			get { return this._defAcc; }
			set { this._defAcc = value; }
		}
		#endregion

		#region Methods
		/// <summary>
		/// Adds all eight columns and then one row built from the properties, so the table must not
		/// already hold these columns; adding one twice throws DuplicateNameException. A null
		/// property becomes DBNull, so EnSSL = null writes DBNull while EnSSL = true writes a boxed
		/// true.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("RecID", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Password", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Host", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("DisplayName", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("Port", typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("EnSSL", typeof(System.Boolean));
			ds.Tables[TABLE_NAME].Columns.Add("DefAcc", typeof(System.Boolean));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (RecID == null) dr["RecID"] = DBNull.Value; else dr["RecID"] = RecID;
			if (Email == null) dr["Email"] = DBNull.Value; else dr["Email"] = Email;
			if (Password == null) dr["Password"] = DBNull.Value; else dr["Password"] = Password;
			if (Host == null) dr["Host"] = DBNull.Value; else dr["Host"] = Host;
			if (DisplayName == null) dr["DisplayName"] = DBNull.Value; else dr["DisplayName"] = DisplayName;
			if (Port == null) dr["Port"] = DBNull.Value; else dr["Port"] = Port;
			if (EnSSL == null) dr["EnSSL"] = DBNull.Value; else dr["EnSSL"] = EnSSL;
			if (DefAcc == null) dr["DefAcc"] = DBNull.Value; else dr["DefAcc"] = DefAcc;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}// end of MapTo(...)

		/// <summary>
		/// Reads each column by name, so the row must carry all eight or the indexer throws. DBNull
		/// becomes null and other values pass through Convert: a bit column arriving as bool passes
		/// as is, the text "True" parses to true, and other text throws FormatException.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["RecID"] == DBNull.Value) RecID = null;
			else RecID = Convert.ToString(dr["RecID"]);

			if (dr["Email"] == DBNull.Value) Email = null;
			else Email = Convert.ToString(dr["Email"]);

			if (dr["Password"] == DBNull.Value) Password = null;
			else Password = Convert.ToString(dr["Password"]);

			if (dr["Host"] == DBNull.Value) Host = null;
			else Host = Convert.ToString(dr["Host"]);

			if (dr["DisplayName"] == DBNull.Value) DisplayName = null;
			else DisplayName = Convert.ToString(dr["DisplayName"]);

			if (dr["Port"] == DBNull.Value) Port = null;
			else Port = Convert.ToString(dr["Port"]);

			if (dr["EnSSL"] == DBNull.Value) EnSSL = null;
			else EnSSL = Convert.ToBoolean(dr["EnSSL"]);

			if (dr["DefAcc"] == DBNull.Value) DefAcc = null;
			else DefAcc = Convert.ToBoolean(dr["DefAcc"]);

		}// end of MapFrom(...)
		#endregion

		#region Select
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static SysEmailFrom Get(string recID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SysEmailFrom_SELECT";
			// The default database from configuration is used. The values bind to the procedure's
			// parameters by position, so their order must follow its declaration.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { recID });

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// Only the first row is mapped. No row raises ApplicationException instead of
			// returning null, and a result with no table at all makes Tables[0] throw
			// IndexOutOfRangeException first.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get SysEmailFrom ID:" + recID + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;

			SysEmailFrom entity = new SysEmailFrom();
			entity.MapFrom(ds.Tables[0].Rows[0]);

			return entity;
		}// end of Get(...)
		#endregion

		#region Insert
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert()
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].SysEmailFrom_INSERT";
			// The eight values bind by position and must keep the INSERT procedure's parameter
			// order. The scalar it returns is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { this.RecID, this.Email, this.Password, this.Host, this.DisplayName, this.Port, this.EnSSL, this.DefAcc });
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
			string sqlCommand = "[velveria].SysEmailFrom_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// The parameter list comes from the server, so each name looked up below must match
			// the procedure's declaration or the lookup throws.
			database.DiscoverParameters(dbCommand);
			// SourceColumn ties each parameter to a column MapTo creates, and the adapter reads
			// the parameter values from the row through it.
			dbCommand.Parameters["@recID"].SourceColumn = "RecID";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@password"].SourceColumn = "Password";
			dbCommand.Parameters["@host"].SourceColumn = "Host";
			dbCommand.Parameters["@displayName"].SourceColumn = "DisplayName";
			dbCommand.Parameters["@port"].SourceColumn = "Port";
			dbCommand.Parameters["@enSSL"].SourceColumn = "EnSSL";
			dbCommand.Parameters["@defAcc"].SourceColumn = "DefAcc";
			DataSet dataSet = new DataSet();
			MapTo(dataSet);
			// AcceptChanges moves the new row from Added to Unchanged so SetModified can mark it
			// Modified, which sends it to the update command. Left Added, it would go to the
			// insert command, which is passed as null.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();
			database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
		}// end of Update(...)
		#endregion
	}// end of SysEmailFrom
	#endregion
}
