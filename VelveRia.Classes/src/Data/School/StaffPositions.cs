/*
 * Maps rows of the [velveria].[StaffPositions] table to objects and back. It runs select, search,
 * insert, update and delete through stored procedures on the Database returned by
 * DatabaseFactory.CreateDatabase(). On reads, ExecuteDataSet fills a DataSet whose first table is
 * renamed to TABLE_NAME, and MapFrom(DataSet) then builds one object per row through the instance
 * MapFrom(DataRow). On the instance Update, MapTo builds a one-row DataSet that UpdateDataSet
 * pushes into the update procedure through SourceColumn bindings. Writes come in overloads with an
 * optional DbTransaction, and a null transaction runs the command on its own.
 */
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlTypes;
using System.Data;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{ 
	/// <summary>
	/// Represents a record in the StaffPositions table
	/// </summary>
	[Serializable]
	[DataObject]
	public class StaffPositions
	{ 
		#region Variables and Properties

		private string _posID;
		private string _schoolID;
		private string _position;
		/// <summary>
		/// Nullable so that a NULL in the Teach column stays distinct from false as it passes
		/// through MapFrom and MapTo.
		/// </summary>
		private bool? _teach;


		public string PosID
		{
			get { return _posID; }
			set { _posID = value;}
		}

		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value;}
		}

		public string Position
		{
			get { return _position; }
			set { _position = value;}
		}

		public bool? Teach
		{
			get { return _teach; }
			set { _teach = value;}
		}

		/// <summary>
		/// Table name used for every DataSet this class reads or builds, and the table name passed
		/// to UpdateDataSet.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[StaffPositions]";

		#endregion

 
		#region Methods

		/// <summary>
		/// Builds a one-row table named [velveria].[StaffPositions] from this object, with nulls
		/// written as DBNull, for use by the data-set update.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			DataRow dr;

			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			// Columns are added without checking for existing ones, so the target table must have
			// no columns yet; adding a name twice makes DataColumnCollection.Add throw
			// DuplicateNameException.
			ds.Tables[TABLE_NAME].Columns.Add("PosID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Position", typeof(string));
			// These column names must match the SourceColumn values set in Update(DbTransaction),
			// or the adapter cannot fill the parameters.
			ds.Tables[TABLE_NAME].Columns.Add("Teach", typeof(bool));
			dr = ds.Tables[TABLE_NAME].NewRow();


			if (PosID == null)
				dr["PosID"] = System.DBNull.Value;
			else
				dr["PosID"] = PosID;


			if (SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;


			if (Position == null)
				dr["Position"] = System.DBNull.Value;
			else
				dr["Position"] = Position;


			if (!Teach.HasValue)
				dr["Teach"] = System.DBNull.Value;
			else
				dr["Teach"] = Teach;


			// Rows.Add leaves the row in the Added state; Update(DbTransaction) changes that
			// before handing the DataSet to the adapter.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Copies one row into this object, turning DBNull into null; the row must have all four
		/// columns, or the indexer throws ArgumentException.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["PosID"] != System.DBNull.Value)
				PosID = Convert.ToString(dr["PosID"]);
			else
				PosID = null;


			if (dr["SchoolID"] != System.DBNull.Value)
				SchoolID = Convert.ToString(dr["SchoolID"]);
			else
				SchoolID = null;


			if (dr["Position"] != System.DBNull.Value)
				Position = Convert.ToString(dr["Position"]);
			else
				Position = null;


			if (dr["Teach"] != System.DBNull.Value)
				Teach = Convert.ToBoolean(dr["Teach"]);
			else
				Teach = null;

		}

		public static StaffPositions[] MapFrom(DataSet ds)
		{
			List<StaffPositions> staffpositionsList = new List<StaffPositions>();
			DataRow dr;
			StaffPositions tmp;
			
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			// A result with no rows gives an empty array rather than an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return staffpositionsList.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[StaffPositions] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[StaffPositions] is empty.");


			foreach(DataRow r in ds.Tables[TABLE_NAME].Rows)
			{
				dr = (DataRow)r;
				tmp = new StaffPositions();
				tmp.MapFrom(dr);
				staffpositionsList.Add(tmp);
			}

			return staffpositionsList.ToArray();
		}
		#endregion
		
		#region Select Methods

		/// <summary> 
		/// Gets a record from the [velveria].StaffPositions table by a unique key
		/// 
		/// If a record is not found then an exception is thrown
		/// </summary> 
		[DataObjectMethod(DataObjectMethodType.Select, false)]
	 	public static StaffPositions Get(string posID, string schoolID)
		{
			DataSet ds;
			DataRow dr;
			StaffPositions staffPositions = new StaffPositions();

			Database database = DatabaseFactory.CreateDatabase();
			string storedProcName = "[velveria].StaffPositions_SELECT";

			// The values are matched to the procedure's parameters by position, so the arguments
			// must keep the order posID, schoolID.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName, posID, schoolID);
			ds = database.ExecuteDataSet(dbCommand);

			if (ds != null && ds.Tables[0].Rows.Count != 0)
			{
				ds.Tables[0].TableName = TABLE_NAME;
				// Only the first row is used, even if the procedure returns more.
				staffPositions.MapFrom(ds.Tables[0].Rows[0]);
				return staffPositions;
			}
			else
			{
				// The two key parts are joined without a separator, so posID "P1" and schoolID
				// "S2" give "Could not get StaffPositions ID:P1S2 from Database."
				throw new ApplicationException("Could not get StaffPositions ID:" + posID.ToString()+schoolID.ToString() + " from Database.");
			}
		}

		#endregion

		#region Insert Methods

		/// <summary> 
		/// Inserts a record into the StaffPositions table.
		/// </summary>  
		public void Insert(string posID, string schoolID, string position, bool? teach, DbTransaction transaction)
		{

			Database database = DatabaseFactory.CreateDatabase();
			string storedProcName = "[velveria].StaffPositions_INSERT";
			// Values are bound by position in the procedure's parameter order; the scalar result
			// is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName, posID, schoolID, position, teach);
			
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string posID, string schoolID, string position, bool? teach)
		{
			this.Insert(posID, schoolID, position, teach, null);
		}

		public void Insert(DbTransaction transaction)
		{
			this.Insert(PosID, SchoolID, Position, Teach, transaction);
		}

		public void Insert()
		{
			this.Insert((DbTransaction)null);
		}

		#endregion
		
		#region Update Methods

		/// <summary> 
		/// Updates a record on the StaffPositions table.
		/// </summary>
		public static void Update(string posID, string schoolID, string position, bool? teach, DbTransaction transaction)
		{

			Database database = DatabaseFactory.CreateDatabase();
			string storedProcName = "[velveria].StaffPositions_UPDATE";

			// DiscoverParameters asks the database for the procedure's parameter list, so the
			// named indexers below throw if a parameter name differs.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName);

			database.DiscoverParameters(dbCommand);


			// The cast to object gives both operands of ?? a common type, so null becomes
			// DBNull.Value.
			dbCommand.Parameters["@posID"].Value = (object)posID ?? System.DBNull.Value;   
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;   
			dbCommand.Parameters["@position"].Value = (object)position ?? System.DBNull.Value;   
			// A null Teach is assigned as DBNull.Value.
			dbCommand.Parameters["@teach"].Value = (object)teach ?? System.DBNull.Value;   
			
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string posID, string schoolID, string position, bool? teach)
		{
			StaffPositions.Update(posID, schoolID, position, teach, null);
		}
		
		public static void Update(StaffPositions staffPositions)
		{
			staffPositions.Update();
		}

		public static void Update(StaffPositions staffPositions, DbTransaction transaction)
		{
			staffPositions.Update(transaction);
		}
		
		/// <summary>
		/// Updates from this object's properties by running the update procedure as the adapter's
		/// update command over a one-row DataSet.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string storedProcName = "[velveria].StaffPositions_UPDATE";

			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName);

			database.DiscoverParameters(dbCommand);


			// SourceColumn tells the adapter which DataRow column fills each parameter when the
			// row is written.
			dbCommand.Parameters["@posID"].SourceColumn = "PosID";  
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";  
			dbCommand.Parameters["@position"].SourceColumn = "Position";  
			dbCommand.Parameters["@teach"].SourceColumn = "Teach";  
			
			DataSet ds = new DataSet();
			this.MapTo(ds);
			
			//setting all rows state to modified
			ds.AcceptChanges();
			// SetModified works only on an Unchanged row, so AcceptChanges must run first;
			// otherwise the row would stay Added and the adapter would look for an insert command.
			ds.Tables[0].Rows[0].SetModified();

			if(transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		
		#endregion
		
		#region Delete Methods

		/// <summary> 
		/// Deletes a record from the StaffPositions table by a unique key.
		/// </summary> 
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string posID, string schoolID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			
			string storedProcName = "[velveria].StaffPositions_DELETE";

			// The key values are bound by position in the order posID, schoolID.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName,posID,schoolID);
			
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
		public static void Delete(string posID, string schoolID)
		{
			StaffPositions.Delete(posID, schoolID, null);
		}
		
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			
			string storedProcName = "[velveria].StaffPositions_DELETE";

			// Deletes using this object's current PosID and SchoolID.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName,PosID,SchoolID);
			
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

		#region Search Methods

		/// <summary>
		/// Retrieves the records from the [velveria].StaffPositions table that match the given values
		/// </summary> 
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static StaffPositions[] Search(string posID, string schoolID, string position, bool? teach )
		{
			DataSet ds;
			Database database = DatabaseFactory.CreateDatabase();
			

			string storedProcName = "[velveria].StaffPositions_SEARCH";
			
			// The criteria are bound by position; any of them may be null.
			DbCommand dbCommand = database.GetStoredProcCommand(storedProcName, posID, schoolID, position, teach);
			ds = database.ExecuteDataSet(dbCommand);
			// MapFrom(DataSet) finds the table by TABLE_NAME, so the rename must come before
			// mapping.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);
		}

		public static StaffPositions[] Search(StaffPositions searchObject)
		{
			return Search(searchObject.PosID,searchObject.SchoolID,searchObject.Position,searchObject.Teach);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static StaffPositions[] Search()
		{
			// Runs the search with every criterion set to null.
			return Search(null,null,null,null);
		}

		#endregion
}
}
