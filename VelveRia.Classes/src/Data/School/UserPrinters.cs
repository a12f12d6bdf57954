/*
 * Maps one user–printer record between this object and ADO.NET data, and runs the velveria
 * UserPrinters stored procedures for get, insert, update, delete and search through Enterprise
 * Library's Database. Reads go from procedure to DataSet to MapFrom, which turns DBNull into null
 * field by field. The instance Update goes the other way: MapTo builds a one-row table, and its
 * columns feed the update procedure's parameters through SourceColumn. Each call creates its own
 * Database from the default configuration and, when given a DbTransaction, runs its command inside
 * it; overloads without a transaction pass null.
 */
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;
using System.Collections.Generic;
using System;
using System.Data;
using System.Data.Common;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Data object for one row of [velveria].[UserPrinters], read and written through stored
	/// procedures in the velveria schema.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class UserPrinters
	{
		#region					Variables

		/// <summary>
		/// Search renames its result table to this so MapFrom(DataSet) can find it, and the
		/// instance Update passes it to UpdateDataSet to pick the table MapTo filled.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[UserPrinters]";
  
		private string _userID;
		private string _printerName;
		/// <summary>
		/// Null stands for a database NULL in the netPrinter column, kept apart from false.
		/// </summary>
		private Nullable<bool>  _netPrinter;

		#endregion

		#region					Properties

		public string UserID
		{
			get { return _userID; }
			set { _userID = value;}
		}

		public string PrinterName
		{
			get { return _printerName; }
			set { _printerName = value;}
		}

		public Nullable<bool> NetPrinter
		{
			get { return _netPrinter; }
			set { _netPrinter = value;}
		}
		#endregion

		#region                 Mapping Methods

		/// <summary>
		/// Adds the three columns to the table named TABLE_NAME and appends one row with this
		/// object's values, null fields written as DBNull. The column names must match the
		/// SourceColumn values set in Update(DbTransaction), including the lower-case netPrinter.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			
 			ds.Tables[TABLE_NAME].Columns.Add("UserID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("PrinterName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("netPrinter", typeof(bool));
		

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (UserID == null)
				dr["UserID"] = DBNull.Value;
			else
				dr["UserID"] = UserID;
			if (PrinterName == null)
				dr["PrinterName"] = DBNull.Value;
			else
				dr["PrinterName"] = PrinterName;
			if (NetPrinter == null)
				dr["netPrinter"] = DBNull.Value;
			else
				dr["netPrinter"] = NetPrinter;


			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reverse of MapTo for one row: each DBNull becomes null and other values are converted,
		/// so a netPrinter of integer 1 or the string "True" gives true, while DBNull leaves
		/// NetPrinter null.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			UserID = dr["UserID"] == DBNull.Value ? null : Convert.ToString(dr["UserID"]);
			PrinterName = dr["PrinterName"] == DBNull.Value ? null : Convert.ToString(dr["PrinterName"]);
			NetPrinter = dr["netPrinter"] == DBNull.Value ? null : new Nullable<bool>(Convert.ToBoolean(dr["netPrinter"]));


		}

		/// <summary>
		/// Builds one UserPrinters per row of the table named TABLE_NAME, in row order; a null
		/// DataSet throws ApplicationException and a table with no rows gives an empty array.
		/// </summary>
		public static UserPrinters[] MapFrom(DataSet ds)
		{
			List<UserPrinters> list = new List<UserPrinters>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[UserPrinters] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[UserPrinters] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				UserPrinters v = new UserPrinters();
				v.MapFrom(dr);
				list.Add(v);
			}
			return list.ToArray();
		}

		#endregion

		#region                 Get Methods

		/// <summary>
		/// false marks this as a non-default select for data-bound controls such as
		/// ObjectDataSource; the parameterless Search is the default.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static UserPrinters Get(string userID)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
      string sqlCommand = "[velveria].UserPrinters_SELECT";
      // Enterprise Library discovers the procedure's parameters and assigns the extra arguments to
      // them by position, so userID fills the first input parameter.
      DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand,userID);
			ds = db.ExecuteDataSet(dbCommand);

			// A null result or zero rows both throw, so callers never get an empty object; when
			// several rows come back only the first is mapped.
			if (!(ds != null && ds.Tables[0].Rows.Count != 0))
				throw new ApplicationException("Could not get UserPrinters ID:" + userID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			UserPrinters UserPrinters = new UserPrinters();
			UserPrinters.MapFrom(ds.Tables[0].Rows[0]);
			return UserPrinters;
		}

		#endregion

		#region                 Update Methods

		public void Insert(string userID, string printerName, Nullable<bool> netPrinter, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
      string sqlCommand = "[velveria].UserPrinters_INSERT";

      // Values are bound by position, so the argument order here must match the parameter order of
      // UserPrinters_INSERT.
      DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, userID, printerName, netPrinter);

			// With no transaction the command runs by itself; otherwise it joins the caller's
			// transaction, which the caller must commit or roll back.
			if (transaction == null)
				db.ExecuteScalar(dbCommand);
			else
				db.ExecuteScalar(dbCommand, transaction);
		}


		/// <summary>
		/// true makes this the default insert method for data-bound controls.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
      public void Insert(string userID, string printerName, Nullable<bool> netPrinter)
        {
            Insert(userID, printerName, netPrinter, null);
        }


        public void Insert(DbTransaction transaction)
		{
            // Uses the current property values, so set them before calling; Insert() ends up here
            // with a null transaction.
            Insert(this.UserID, this.PrinterName, this.NetPrinter,transaction);
		}

		public void Insert()
		{
			Insert(null);
		}

        public static void Update(string userID, string printerName, Nullable<bool> netPrinter, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].UserPrinters_UPDATE";

        // Unlike the positional calls elsewhere, parameters are discovered first and then set by
        // name, so their order does not matter but @userID, @printerName and @netPrinter must
        // exist on the procedure.
        DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
        db.DiscoverParameters(dbCommand);
        dbCommand.Parameters["@userID"].Value = userID;
        // Null is swapped for DBNull because an ADO.NET parameter whose Value is null is not sent
        // as SQL NULL.
        dbCommand.Parameters["@printerName"].Value = (object)printerName ?? DBNull.Value;
        dbCommand.Parameters["@netPrinter"].Value = (object)netPrinter ?? DBNull.Value;

			if (transaction == null)
				db.ExecuteNonQuery(dbCommand);
			else
				db.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string userID, string printerName, Nullable<bool> netPrinter)
		{
            Update(userID, printerName, netPrinter, null);
		}

        /// <summary>
        /// Forwards to the instance Update, so the object's current properties are written through
        /// the DataSet path below.
        /// </summary>
        public static void Update(UserPrinters userPrinters)
		{
            userPrinters.Update();
		}

        public static void Update(UserPrinters userPrinters, DbTransaction transaction)
		{
            userPrinters.Update(transaction);
		}

        public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].UserPrinters_UPDATE";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
			db.DiscoverParameters(dbCommand);

 			// SourceColumn ties each parameter to a column of the table MapTo builds, so the
 			// adapter takes the values from the row rather than from code here.
 			dbCommand.Parameters["@userID"].SourceColumn = "UserID";
			dbCommand.Parameters["@printerName"].SourceColumn = "PrinterName";
			dbCommand.Parameters["@netPrinter"].SourceColumn = "netPrinter";


			DataSet ds = new DataSet();
			MapTo(ds);
			// MapTo leaves the row Added; AcceptChanges makes it Unchanged, which SetModified
			// requires, and SetModified marks it Modified so UpdateDataSet sends this one row
			// through the update command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Only the update command is supplied, since the single row is Modified and needs no
			// insert or delete command.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null,  UpdateBehavior.Standard);
			else
			db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			Update((DbTransaction)null);
		}

		#endregion

		#region                 Delete Methods

		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string userID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
  		string sqlCommand = "[velveria].UserPrinters_DELETE";
      // Only the user ID is bound, by position, so the delete takes no printer name.
      DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, userID);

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
        public static void Delete(string userID)
		{
			Delete(userID, null);
		}

		/// <summary>
		/// Same as the static Delete but uses this object's UserID; PrinterName and NetPrinter are
		/// not sent.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
  		string sqlCommand = "[velveria].UserPrinters_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.UserID);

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
			Delete((DbTransaction)null);
		}
		#endregion

		#region                 List Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static UserPrinters[] Search(string userID, string printerName, Nullable<bool> netPrinter)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].UserPrinters_SEARCH";
      DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, userID, printerName, netPrinter);

			ds = db.ExecuteDataSet(dbCommand);
			// Renamed so MapFrom(DataSet) finds the result under TABLE_NAME; an empty result then
			// maps to an empty array.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

        public static UserPrinters[] Search(UserPrinters searchObject)
		{
            // Uses the search object's three properties as filters, in the same order as the first
            // overload.
            return Search(searchObject.UserID, searchObject.PrinterName, searchObject.NetPrinter);
		}

        /// <summary>
        /// Default select for data-bound controls; passes null for all three filters.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static UserPrinters[] Search()
        {
            return Search(null, null, null);
        }
		#endregion
	}

}
