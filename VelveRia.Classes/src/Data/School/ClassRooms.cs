/*
 * Maps one classroom record between its six properties and a DataSet row, and runs the velveria
 * ClassRooms stored procedures to select, insert, update, delete and search. Most operations have
 * one worker method that takes an optional DbTransaction, and the shorter static and instance
 * overloads route into it. With a null transaction the command runs on its own connection;
 * otherwise it runs inside the caller's transaction. Each call creates its own Database through
 * DatabaseFactory, so no connection state is kept between calls. Reads map rows back through
 * MapFrom, and the instance Update writes a one-row DataSet built by MapTo.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.ComponentModel;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace	VelveRia.Classes.Data.School
{
    #region Class Properties and GET/SELECT Methods
    
	/// <summary>
	/// One instance holds one row keyed by the SchoolID and RoomID pair, which Get and Delete pass
	/// to their procedures.
	/// </summary>
	[Serializable()]
	[DataObject()]
	public class ClassRooms
	{
		#region Private Properties 
		
		private string _schoolID;
		private string _roomID;
		private string _title;
		private string _descr;
		/// <summary>
		/// Nullable so that a database NULL survives a round trip; MapTo writes null as DBNull and
		/// MapFrom reads DBNull back as null.
		/// </summary>
		private int? _noSeats;
		private int? _availClasses;
		
		#endregion
		
		#region Public Properties 
		
		public string SchoolID { get { return _schoolID; } set { _schoolID = value; } }
		
		public string RoomID { get { return _roomID; } set { _roomID = value; } }
		
		public string Title { get { return _title; } set { _title = value; } }
		
		public string Descr { get { return _descr; } set { _descr = value; } }
		
		public int? NoSeats { get { return _noSeats; } set { _noSeats = value; } }
		
		public int? AvailClasses { get { return _availClasses; } set { _availClasses = value; } }
		
		#endregion
		
		#region Mapping Methods
		
		/// <summary>
		/// Adds the six columns to the TABLE_NAME table, then appends one row built from the
		/// current properties, with each null property stored as DBNull.Value.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null)  ds.Tables.Add(TABLE_NAME);
			
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("RoomID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Title", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Descr", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("NoSeats", typeof(int));
			// The lowercase column name must match the reads in MapFrom and the SourceColumn
			// binding in Update, or those lookups fail.
			ds.Tables[TABLE_NAME].Columns.Add("availClasses", typeof(int));
			
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (SchoolID == null)  dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
			if (RoomID == null)  dr["RoomID"] = DBNull.Value; else dr["RoomID"] = RoomID;
			if (Title == null)  dr["Title"] = DBNull.Value; else dr["Title"] = Title;
			if (Descr == null)  dr["Descr"] = DBNull.Value; else dr["Descr"] = Descr;
			if (NoSeats == null)  dr["NoSeats"] = DBNull.Value; else dr["NoSeats"] = NoSeats;
			if (AvailClasses == null)  dr["availClasses"] = DBNull.Value; else dr["availClasses"] = AvailClasses;
			
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		
		/// <summary>
		/// Overwrites all six properties from the row, turning DBNull into null and other values
		/// into string or Int32 through Convert; the row needs every one of the six columns under
		/// these exact names.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			SchoolID = ((dr["SchoolID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["SchoolID"]));
			RoomID = ((dr["RoomID"] == DBNull.Value) ? (string)null : Convert.ToString(dr["RoomID"]));
			Title = ((dr["Title"] == DBNull.Value) ? (string)null : Convert.ToString(dr["Title"]));
			Descr = ((dr["Descr"] == DBNull.Value) ? (string)null : Convert.ToString(dr["Descr"]));
			NoSeats = ((dr["NoSeats"] == DBNull.Value) ? (int?)null : Convert.ToInt32(dr["NoSeats"]));
			AvailClasses = ((dr["availClasses"] == DBNull.Value) ? (int?)null : Convert.ToInt32(dr["availClasses"]));
		}
		
		/// <summary>
		/// Returns an empty array when the table has no rows; otherwise it builds one new instance
		/// per row, in row order.
		/// </summary>
		public static ClassRooms[] MapFrom(DataSet ds)
		{
			List<ClassRooms> items = new List<ClassRooms>();
			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return items.ToArray();
			
			// These checks run only when the table has at least one row, because the zero-row case
			// has already returned.
			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [velveria].[ClassRooms] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [velveria].[ClassRooms] is empty.");
			
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ClassRooms item = new ClassRooms();
				item.MapFrom(dr);
				items.Add(item);
			}
			
			return items.ToArray();
		}
		
		#endregion
		
		#region GET/SELECT Methods
		
		/// <summary>
		/// The key values are handed to GetStoredProcCommand, which assigns them to the procedure's
		/// parameters in declaration order. Only the first returned row is mapped, and an empty
		/// result throws instead of returning null.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassRooms Get(string schoolID, string roomID)
		{
			DataSet ds; Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sql, schoolID, roomID);
			
			ds = database.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0) 
				throw new ApplicationException("Could not get ClassRooms ID:" + schoolID.ToString() + roomID.ToString() + " from Database.");
			
			// Renamed for consistency with Search, although this method maps the row directly
			// rather than looking it up by table name.
			ds.Tables[0].TableName = TABLE_NAME;
			ClassRooms @classrooms = new ClassRooms();
			@classrooms.MapFrom(ds.Tables[0].Rows[0]);
			return @classrooms;
		}
		
		#endregion
		
		#region INSERT Methods
		
		/// <summary>
		/// Values are passed positionally, so their order must match the insert procedure's
		/// parameter list. ExecuteScalar's return value is not used.
		/// </summary>
		public void Insert(string schoolID, string roomID, string title, string descr, int? noSeats, int? availClasses, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sql, schoolID, roomID, title, descr, noSeats, availClasses );
			
			if (transaction == null) 
				database.ExecuteScalar(dbCommand); 
			else 
				database.ExecuteScalar(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string roomID, string title, string descr, int? noSeats, int? availClasses)
		{
			Insert(schoolID, roomID, title, descr, noSeats, availClasses, null);
		}
		
		/// <summary>
		/// Inserts whatever the properties hold at call time.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SchoolID, this.RoomID, this.Title, this.Descr, this.NoSeats, this.AvailClasses, transaction);
		}
		
		public void Insert()
		{
			Insert(null);
		}
		
		#endregion
		
		#region UPDATE Methods
		
		/// <summary>
		/// Parameters are found by name after DiscoverParameters, so a renamed procedure parameter
		/// makes the indexer throw. The four optional values become DBNull when null; the key
		/// values are assigned as passed.
		/// </summary>
		public static void Update(string schoolID, string roomID, string title, string descr, int? noSeats, int? availClasses, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sql);
			
			database.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@roomID"].Value = roomID;
			dbCommand.Parameters["@title"].Value = (object)title ?? DBNull.Value;
			dbCommand.Parameters["@descr"].Value = (object)descr ?? DBNull.Value;
			dbCommand.Parameters["@noSeats"].Value = (object)noSeats ?? DBNull.Value;
			dbCommand.Parameters["@availClasses"].Value = (object)availClasses ?? DBNull.Value;
			
			if (transaction == null) 
				database.ExecuteNonQuery(dbCommand); 
			else 
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string roomID, string title, string descr, int? noSeats, int? availClasses)
		{
			Update(schoolID, roomID, title, descr, noSeats, availClasses, null);
		}
		
		public static void Update(ClassRooms classRooms)
		{
			classRooms.Update();
		}
		
		public static void Update(ClassRooms classRooms, DbTransaction transaction)
		{
			classRooms.Update(transaction);
		}
		
		/// <summary>
		/// Rather than setting parameter values, this binds each parameter to a DataSet column and
		/// lets UpdateDataSet read the values from the row.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds; Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sql);
			
			database.DiscoverParameters(dbCommand);
			
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@roomID"].SourceColumn = "RoomID";
			dbCommand.Parameters["@title"].SourceColumn = "Title";
			dbCommand.Parameters["@descr"].SourceColumn = "Descr";
			dbCommand.Parameters["@noSeats"].SourceColumn = "NoSeats";
			dbCommand.Parameters["@availClasses"].SourceColumn = "availClasses";
			
			ds = new DataSet();
			// Builds a fresh DataSet holding a single row made from this instance.
			MapTo(ds);
			// AcceptChanges turns the new row from Added into Unchanged, which SetModified
			// requires. The row then counts as Modified, so the update command runs for it; an
			// Added row would be sent to the null insert command instead.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			
			// Without a transaction, UpdateBehavior.Standard is used; with one, the transaction
			// overload runs the update inside the caller's transaction.
			if (transaction == null) 
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, Microsoft.Practices.EnterpriseLibrary.Data.UpdateBehavior.Standard);
			else 
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		/// <summary>
		/// The typed local picks the DbTransaction overload.
		/// </summary>
		public void Update()
		{
			DbTransaction transaction = null;
			this.Update(transaction);
		}
		
		#endregion
		
		#region DELETE Methods
		
		/// <summary>
		/// Deletes by the key pair, passed positionally like Get.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string roomID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sql, schoolID, roomID);
			
			if (transaction != null) 
			{ 
				database.ExecuteNonQuery(dbCommand, transaction); 
			}
			else 
			{ 
				database.ExecuteNonQuery(dbCommand); 
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string roomID)
		{
			Delete(schoolID, roomID, null);
		}
		
		/// <summary>
		/// Same as the static Delete, but it uses this instance's SchoolID and RoomID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sql, this.SchoolID, this.RoomID);
			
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
			Delete(null);
		}
		
		#endregion
		
		#region SEARCH Methods
		
		/// <summary>
		/// All six filter values go to the search procedure in order. The result passes through
		/// MapFrom(DataSet), so no matches yields an empty array.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ClassRooms[] Search(string schoolID, string roomID, string title, string descr, int? noSeats, int? availClasses)
		{
			DataSet ds; Database database = DatabaseFactory.CreateDatabase();
			string sql = "[velveria].ClassRooms_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sql, schoolID, roomID, title, descr, noSeats, availClasses);
			
			ds = database.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}
		
		/// <summary>
		/// Uses the properties of searchObject as the filter values.
		/// </summary>
		public static ClassRooms[] Search(ClassRooms searchObject)
		{
			return Search(searchObject.SchoolID, searchObject.RoomID, searchObject.Title, searchObject.Descr, searchObject.NoSeats, searchObject.AvailClasses);
		}
		
		/// <summary>
		/// Passes null for every filter, and this is the default Select method for data-bound
		/// controls.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ClassRooms[] Search()
		{
			return Search(null, null, null, null, null, null);
		}
		
		#endregion
		
		/// <summary>
		/// Used as the table name throughout: set on query results, used by MapTo to create the
		/// table, and used by UpdateDataSet to locate it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[ClassRooms]";
	}
    #endregion
}
