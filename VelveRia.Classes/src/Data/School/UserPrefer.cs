/*
 * Maps rows of the [velveria].[UserPrefer] table, keyed by user ID and holding four further string
 * settings, to and from UserPrefer objects through stored procedures run by an Enterprise Library
 * Database. Get, Search and Delete pass values positionally to GetStoredProcCommand. The static
 * Update sets named parameters after DiscoverParameters. The instance Update binds those
 * parameters to columns of a one-row DataSet built by MapTo and sends it through UpdateDataSet.
 * Every write accepts an optional DbTransaction, and the overloads without one pass null. Result
 * tables are renamed to TABLE_NAME so the DataSet mapper can find them.
 */
namespace VelveRia.Classes.Data.School
{
	using System;
	using System.ComponentModel;
	using System.Collections.Generic;
	using System.Data;
	using System.Data.SqlClient;
	using System.Data.Common;

	using Microsoft.Practices.EnterpriseLibrary.Data;

	[Serializable]
	[DataObject(true)]
	public class UserPrefer
	{

		public UserPrefer() {}


		/// <summary>
		/// UserID DataField
		/// </summary>
		private string _userID;
		public string UserID
		{
			set { _userID = value; }
			get { return _userID; }
		}


		/// <summary>
		/// ReportIn DataField
		/// </summary>
		private string _reportIn;
		public string ReportIn
		{
			set { _reportIn = value; }
			get { return _reportIn; }
		}


		/// <summary>
		/// OrderNames DataField
		/// </summary>
		private string _orderNames;
		public string OrderNames
		{
			set { _orderNames = value; }
			get { return _orderNames; }
		}


		/// <summary>
		/// OrderCourses DataField
		/// </summary>
		private string _orderCourses;
		public string OrderCourses
		{
			set { _orderCourses = value; }
			get { return _orderCourses; }
		}


		/// <summary>
		/// OrderLecturers DataField
		/// </summary>
		private string _orderLecturers;
		public string OrderLecturers
		{
			set { _orderLecturers = value; }
			get { return _orderLecturers; }
		}



		#region Class method MapTo and MapFrom Db DataSource
		/// <summary>
		/// Adds the table and five string columns to the DataSet it is given, then appends one row
		/// with this object's values. Adding a column name twice throws, so the DataSet must be
		/// fresh, as it is in the instance Update.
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

			ds.Tables[TABLE_NAME].Columns.Add(UserID_FIELD , typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add(ReportIn_FIELD , typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add(OrderNames_FIELD , typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add(OrderCourses_FIELD , typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add(OrderLecturers_FIELD , typeof(string));




			// Each null property is written as DBNull so the row can carry SQL NULL to the bound
			// parameters.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (UserID == null)
				dr[UserID_FIELD] = DBNull.Value;
			else dr[UserID_FIELD] = UserID;
			if (ReportIn == null)
				dr[ReportIn_FIELD] = DBNull.Value;
			else dr[ReportIn_FIELD] = ReportIn;
			if (OrderNames == null)
				dr[OrderNames_FIELD] = DBNull.Value;
			else dr[OrderNames_FIELD] = OrderNames;
			if (OrderCourses == null)
				dr[OrderCourses_FIELD] = DBNull.Value;
			else dr[OrderCourses_FIELD] = OrderCourses;
			if (OrderLecturers == null)
				dr[OrderLecturers_FIELD] = DBNull.Value;
			else dr[OrderLecturers_FIELD] = OrderLecturers;
			ds.Tables[TABLE_NAME].Rows.Add(dr);

		}

		/// <summary>
		/// Fills all five properties from one row, turning DBNull into null and anything else into
		/// a string via Convert.ToString. A missing column makes the indexer throw.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{

			if (dr[UserID_FIELD] == DBNull.Value)
			{
				string sUserID = null;
				UserID = sUserID;
			}
			else UserID = Convert.ToString(dr[UserID_FIELD]);

			if (dr[ReportIn_FIELD] == DBNull.Value)
			{
				string sReportIn = null;
				ReportIn = sReportIn;
			}
			else ReportIn = Convert.ToString(dr[ReportIn_FIELD]);

			if (dr[OrderNames_FIELD] == DBNull.Value)
			{
				string sOrderNames = null;
				OrderNames = sOrderNames;
			}
			else OrderNames = Convert.ToString(dr[OrderNames_FIELD]);

			if (dr[OrderCourses_FIELD] == DBNull.Value)
			{
				string sOrderCourses = null;
				OrderCourses = sOrderCourses;
			}
			else OrderCourses = Convert.ToString(dr[OrderCourses_FIELD]);

			if (dr[OrderLecturers_FIELD] == DBNull.Value)
			{
				string sOrderLecturers = null;
				OrderLecturers = sOrderLecturers;
			}
			else OrderLecturers = Convert.ToString(dr[OrderLecturers_FIELD]);

		}

		/// <summary>
		/// Returns one UserPrefer per row of the TABLE_NAME table, in row order. A null DataSet
		/// throws ApplicationException.
		/// </summary>
		public static UserPrefer[] MapFrom(DataSet ds)
		{
			List<UserPrefer> list = new List<UserPrefer>();


			if (ds == null)
			{
				throw new ApplicationException("Cannot map to dataset null.");
			}

			// An empty result gives an empty array, not an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
			{
				return list.ToArray();
			}

			if (ds.Tables[TABLE_NAME] == null)
			{
				throw new ApplicationException("Cannot find table [velveria].[UserPrefer] in DataSet.");
			}

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
			{
				throw new ApplicationException("Table [velveria].[UserPrefer] is empty.");
			}

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				UserPrefer objectInstance = new UserPrefer();
				objectInstance.MapFrom(dr);
				list.Add(objectInstance);
			}

			return list.ToArray();
		}
		#endregion

		#region Class method Get
		/// <summary>
		/// Fetches by userID and maps only the first row returned; a null DataSet or zero rows
		/// raises ApplicationException.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static UserPrefer Get(string userID)
		{
			UserPrefer objectInstance = new UserPrefer();


			Database db = DatabaseFactory.CreateDatabase();


			string sqlCommand = USP_UserPrefer_SELECT;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, userID);

			DataSet ds = db.ExecuteDataSet(dbCommand);

			if (ds == null || (ds.Tables[0].Rows.Count == 0))
			{
				throw(new ApplicationException("Could not get UserPrefer ID:" + userID.ToString() + " from Database."));
			}

			// Renaming the table matters only for consistency here, since the row is taken from
			// Tables[0] by index.
			ds.Tables[0].TableName = TABLE_NAME;
			objectInstance.MapFrom(ds.Tables[0].Rows[0]);

			return objectInstance;
		}

		#endregion

		#region Class Method Insert
		/// <summary>
		/// The five values go to the insert procedure in this order, matched to its parameters by
		/// position, so the first element fills its first declared parameter. The returned scalar
		/// is ignored.
		/// </summary>
		public void Insert(string userID, string reportIn, string orderNames, string orderCourses, string orderLecturers, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_INSERT;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new Object[ 5 ] {userID, reportIn, orderNames, orderCourses, orderLecturers});

			if (transaction != null) 
			{
				db.ExecuteScalar(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteScalar(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string userID, string reportIn, string orderNames, string orderCourses, string orderLecturers)
		{
			Insert(userID, reportIn, orderNames, orderCourses, orderLecturers, null);
		}

		/// <summary>
		/// Inserts the current property values; Insert() does so without a transaction.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(UserID, ReportIn, OrderNames, OrderCourses, OrderLecturers, transaction);
		}

		public void Insert()
		{
			Insert(null);
		}

		#endregion

		#region Class Method Update
		/// <summary>
		/// Sets each parameter by name, so DiscoverParameters must come first to fill the parameter
		/// collection.
		/// </summary>
		public static void Update(string userID, string reportIn, string orderNames, string orderCourses, string orderLecturers, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_UPDATE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@userID"].Value = userID;
			// Each optional setting is coalesced to DBNull, so a null argument reaches the
			// procedure as SQL NULL.
			dbCommand.Parameters["@reportIn"].Value = (object)reportIn ?? DBNull.Value;
			dbCommand.Parameters["@orderNames"].Value = (object)orderNames ?? DBNull.Value;
			dbCommand.Parameters["@orderCourses"].Value = (object)orderCourses ?? DBNull.Value;
			dbCommand.Parameters["@orderLecturers"].Value = (object)orderLecturers ?? DBNull.Value;

			if (transaction != null) 
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			} 
			else 
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string userID, string reportIn, string orderNames, string orderCourses, string orderLecturers)
		{
			Update(userID, reportIn, orderNames, orderCourses, orderLecturers, null);
		}

		public static void Update(UserPrefer userPrefer)
		{
			userPrefer.Update();
		}

		public static void Update(UserPrefer userPrefer, DbTransaction transaction)
		{
			userPrefer.Update(transaction);
		}

		/// <summary>
		/// Updates from this object's properties by letting UpdateDataSet pull each parameter's
		/// value from the column named in its SourceColumn.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_UPDATE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);

			db.DiscoverParameters(dbCommand);

			// These five bindings pair each discovered parameter with the column MapTo creates, so
			// the column name constants and the parameter names must stay in step.
			dbCommand.Parameters["@userID"].SourceColumn = UserID_FIELD ;
			dbCommand.Parameters["@reportIn"].SourceColumn = ReportIn_FIELD ;
			dbCommand.Parameters["@orderNames"].SourceColumn = OrderNames_FIELD ;
			dbCommand.Parameters["@orderCourses"].SourceColumn = OrderCourses_FIELD ;
			dbCommand.Parameters["@orderLecturers"].SourceColumn = OrderLecturers_FIELD ;

			DataSet ds = new DataSet();
			MapTo(ds);
			// After AcceptChanges the new row is Unchanged, and SetModified then marks it
			// Modified, so it goes to the update command instead of the null insert command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// With no transaction the standard behaviour applies; otherwise the write runs inside
			// the given transaction.
			if (transaction == null)
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

		}

		public void Update()
		{
			Update((DbTransaction)null);
		}

		#endregion

		#region Class Method Delete
		/// <summary>
		/// Deletes by the given userID through the delete procedure, inside the transaction when
		/// one is given.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string userID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_DELETE;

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
		/// Same delete, but keyed by this object's UserID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_DELETE;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, UserID);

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

		#region Class Method Search
		/// <summary>
		/// Sends all five criteria positionally to the search procedure and maps every returned
		/// row.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static UserPrefer[] Search(string userID, string reportIn, string orderNames, string orderCourses, string orderLecturers)
		{
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = USP_UserPrefer_SEARCH;

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, new Object[ 5 ] {userID, reportIn, orderNames, orderCourses, orderLecturers});

			DataSet ds = db.ExecuteDataSet(dbCommand);

			// The first result table takes the TABLE_NAME name because MapFrom(DataSet) looks the
			// table up by it.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		/// <summary>
		/// Uses the properties of searchObject as the five criteria.
		/// </summary>
		public static UserPrefer[] Search(UserPrefer searchObject)
		{
			return Search(searchObject.UserID, searchObject.ReportIn, searchObject.OrderNames, searchObject.OrderCourses, searchObject.OrderLecturers);
		}

		/// <summary>
		/// Sends null for all five criteria; what nulls match is decided by the procedure.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static UserPrefer[] Search()
		{
			return Search(null, null, null, null, null);
		}

		#endregion


		//Table name
		private static readonly string TABLE_NAME = "[velveria].[UserPrefer]";


		//Store Procedure Name
		private static readonly string USP_UserPrefer_DELETE = "[velveria].UserPrefer_DELETE";
		private static readonly string USP_UserPrefer_INSERT = "[velveria].UserPrefer_INSERT";
		private static readonly string USP_UserPrefer_SEARCH = "[velveria].UserPrefer_SEARCH";
		private static readonly string USP_UserPrefer_SELECT = "[velveria].UserPrefer_SELECT";
		private static readonly string USP_UserPrefer_UPDATE = "[velveria].UserPrefer_UPDATE";

		// Column Names in Table
		private static readonly string UserID_FIELD = "UserID";
		private static readonly string ReportIn_FIELD = "ReportIn";
		/// <summary>
		/// These column names are what MapFrom reads and MapTo creates, so they must agree with the
		/// columns that the select and search procedures return.
		/// </summary>
		private static readonly string OrderNames_FIELD = "orderNames";
		private static readonly string OrderCourses_FIELD = "orderCourses";
		private static readonly string OrderLecturers_FIELD = "orderLecturers";
	}
}
