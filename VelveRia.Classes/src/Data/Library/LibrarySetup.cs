/*
 * Holds one row of library settings in nullable fields and converts between that object and
 * ADO.NET rows, reading through iLibrary stored procedures. MapTo builds a one-row table under
 * TABLE_NAME for the write path, while MapFrom turns result rows back into objects, with DBNull
 * and null standing for each other in both directions. Get returns the first row the select
 * procedure yields and throws when there is none. Search passes six filter values and returns
 * every row it gets back as an array. Result tables are renamed to TABLE_NAME before mapping,
 * since the DataSet overload of MapFrom finds its table only by that name.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;

#pragma warning disable 1591

namespace VelveRia.Classes.Data.Library
{
	[Serializable()]
	[DataObject]
	public partial class LibrarySetup
	{
		private string _libraryID;
		private string _libraryHours;
		private string _phone;
		/// <summary>
		/// Nullable value fields let a missing database value stay null instead of defaulting to
		/// zero or false.
		/// </summary>
		private System.Nullable<Int32> _holdMaxDays;
		private System.Nullable<Boolean> _blockWhenDue;
		private System.Nullable<Int32> _purgeHistory;

		public string LibraryID
		{
			get { return _libraryID; }
			set { _libraryID = value; }
		}

		public string LibraryHours
		{
			get { return _libraryHours; }
			set { _libraryHours = value; }
		}

		public string Phone
		{
			get { return _phone; }
			set { _phone = value; }
		}

		public System.Nullable<Int32> HoldMaxDays
		{
			get { return _holdMaxDays; }
			set { _holdMaxDays = value; }
		}

		public System.Nullable<Boolean> BlockWhenDue
		{
			get { return _blockWhenDue; }
			set { _blockWhenDue = value; }
		}

		public System.Nullable<Int32> PurgeHistory
		{
			get { return _purgeHistory; }
			set { _purgeHistory = value; }
		}

		/// <summary>
		/// Column names follow the database rather than the properties (Library_Hours,
		/// HoldMax_Days), and they are what the instance Update binds its parameters to. Each null
		/// property is stored as DBNull, and the row is left in the Added state for the caller to
		/// adjust.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
			{
				ds = new DataSet();
			}

			if (ds.Tables["TABLE_NAME"] == null)
			{
				ds.Tables.Add(TABLE_NAME);
			}

			ds.Tables[TABLE_NAME].Columns.Add("LibraryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Library_Hours", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Phone", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("HoldMax_Days", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("BlockWhenDue", typeof(bool));
			ds.Tables[TABLE_NAME].Columns.Add("PurgeHistory", typeof(int));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (LibraryID == null)
				dr["LibraryID"] = DBNull.Value;
			else
				dr["LibraryID"] = LibraryID;

			if (LibraryHours == null)
				dr["Library_Hours"] = DBNull.Value;
			else
				dr["Library_Hours"] = LibraryHours;

			if (Phone == null)
				dr["Phone"] = DBNull.Value;
			else
				dr["Phone"] = Phone;

			// A HoldMaxDays of 14 is boxed as the plain int 14, which matches the int column type.
			if (HoldMaxDays == null)
				dr["HoldMax_Days"] = DBNull.Value;
			else
				dr["HoldMax_Days"] = _holdMaxDays;

			if (BlockWhenDue == null)
				dr["BlockWhenDue"] = DBNull.Value;
			else
				dr["BlockWhenDue"] = _blockWhenDue;

			if (PurgeHistory == null)
				dr["PurgeHistory"] = DBNull.Value;
			else
				dr["PurgeHistory"] = _purgeHistory;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads each column by name, so the row must carry all six columns or the indexer throws.
		/// Non-null values pass through Convert, so a numeric 1 in BlockWhenDue becomes true, and a
		/// decimal 30 in PurgeHistory becomes the int 30.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["LibraryID"] == DBNull.Value)
				LibraryID =  null;
			else
				LibraryID =  Convert.ToString(dr["LibraryID"]);
			if (dr["Library_Hours"] == DBNull.Value)
				LibraryHours =  null;
			else
				LibraryHours =  Convert.ToString(dr["Library_Hours"]);
			if (dr["Phone"] == DBNull.Value)
				Phone =  null;
			else
				Phone =  Convert.ToString(dr["Phone"]);
			if (dr["HoldMax_Days"] == DBNull.Value)
				HoldMaxDays =  null;
			else
				HoldMaxDays =  Convert.ToInt32(dr["HoldMax_Days"]);
			if (dr["BlockWhenDue"] == DBNull.Value)
				BlockWhenDue =  null;
			else
				BlockWhenDue =  Convert.ToBoolean(dr["BlockWhenDue"]);
			if (dr["PurgeHistory"] == DBNull.Value)
				PurgeHistory =  null;
			else
				PurgeHistory =  Convert.ToInt32(dr["PurgeHistory"]);
		}

		/// <summary>
		/// Throws on a null DataSet and returns an empty array when the table has no rows;
		/// otherwise builds one new object per row, keeping row order.
		/// </summary>
		public static LibrarySetup[] MapFrom(DataSet ds)
		{
			List<LibrarySetup> activityCodeList = new List<LibrarySetup>();

			if (ds == null)
			{
				throw new ApplicationException("Cannot map to dataset null.");
			}

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
			{
				return activityCodeList.ToArray();
			}

			if (ds.Tables[TABLE_NAME] == null)
			{
				throw new ApplicationException("Cannot find table [iLibrary].[LibrarySetup] in DataSet.");
			}
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
			{
				throw new ApplicationException("Table [iLibrary].[LibrarySetup] is empty.");
			}

			foreach (DataRow dataRow in ds.Tables[TABLE_NAME].Rows)
			{
				LibrarySetup librarySetup = new LibrarySetup();

				librarySetup.MapFrom(dataRow);

				activityCodeList.Add(librarySetup);
			}

			return activityCodeList.ToArray();
		}

		#region Get Method

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static LibrarySetup Get(string libraryID)
		{
			DataSet dataSet;
			Database database;
			string sqlCommand;
			DbCommand cmd;

			LibrarySetup librarySetup = new LibrarySetup();
			database = DatabaseFactory.CreateDatabase();

			sqlCommand = @"[iLibrary].LibrarySetup_SELECT";
			cmd = database.GetStoredProcCommand(sqlCommand, libraryID);
			dataSet = database.ExecuteDataSet(cmd);

			// No result or no rows means the ID was not found, and this is reported as an
			// exception carrying the ID rather than as a null return.
			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
			{
				throw new ApplicationException("Could not get LibrarySetup ID:" + libraryID.ToString() + " from Database.");
			}

			dataSet.Tables[0].TableName = TABLE_NAME;

			// Only the first row is mapped; any further rows are ignored.
			librarySetup.MapFrom(dataSet.Tables[0].Rows[0]);

			return librarySetup;
		}

		#endregion

		#region Search/List Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static LibrarySetup[] Search(string libraryID, string libraryHours, string phone, System.Nullable<Int32> holdMaxDays, System.Nullable<Boolean> blockWhenDue, System.Nullable<Int32> purgeHistory)
		{
			DataSet dataSet;
			Database database = DatabaseFactory.CreateDatabase();

			// build the query
			string sqlCommand = "[iLibrary].LibrarySetup_SEARCH";
			// Filter values are assigned to the procedure's parameters by position, so their order
			// must match its declaration.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, libraryID, libraryHours, phone, holdMaxDays, blockWhenDue, purgeHistory);

			// execute the query
			dataSet = database.ExecuteDataSet(dbCommand);

			// return an array of objects
			dataSet.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dataSet);
		}

		public static LibrarySetup[] Search(LibrarySetup searchObject)
		{
			return Search(searchObject.LibraryID, searchObject.LibraryHours, searchObject.Phone, searchObject.HoldMaxDays, searchObject.BlockWhenDue, searchObject.PurgeHistory);
		}

		/// <summary>
		/// Passing all nulls gives the default listing; what the procedure returns for null filters
		/// is up to the procedure.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static LibrarySetup[] Search()
		{
			return Search(null, null, null, null, null, null);
		}

		#endregion

		/// <summary>
		/// Shared by MapTo, both MapFrom overloads, Get and Search. The Write methods pass the same
		/// string to UpdateDataSet, so the two must stay equal.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[LibrarySetup]";
	}
}
