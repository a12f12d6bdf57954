using System;
using System.Data;
using System.Collections.Generic;
using System.ComponentModel; 

using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data; 

namespace VelveRia.Classes.Data.School
{
	#region Profiles Class
	/// <summary>
	/// Profiles.
	/// </summary>
	[Serializable] 
	[DataObject]	
	public class Profiles
	{

		#region Constants
		/// <summary>
		/// The row built by MapTo lives in a table with this name, and Update passes the same name
		/// to UpdateDataSet. Search also renames its result table to this name so that
		/// MapFrom(DataSet) can find it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Profiles]";

		#endregion 

		#region Private Fields
		private string _profileID;

		private string _desiredName;

		private string _linkPath;

		private System.Nullable<bool> _seenByAdmin;

		#endregion 
	
		#region Public Properties

		/// <summary>
		/// Profile ID.
		/// </summary>
		public string ProfileID
		{
			get { return _profileID; }
			set { _profileID = value; }
		}
		/// <summary>
		/// Desired Name.
		/// </summary>
		public string DesiredName
		{
			get { return _desiredName; }
			set { _desiredName = value; }
		}
		/// <summary>
		/// Link Path.
		/// </summary>
		public string LinkPath
		{
			get { return _linkPath; }
			set { _linkPath = value; }
		}
		/// <summary>
		/// Seen By Admin.
		/// </summary>
		public System.Nullable<bool> SeenByAdmin
		{
			get { return _seenByAdmin; }
			set { _seenByAdmin = value; }
		}

		#endregion
		
		#region Mapping Methods

		/// <summary>
		/// Maps the current business entity to a DataSet.
		/// Useful for stored procedure call. 
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			// If the caller passes null, the row goes into a local DataSet that the caller never
			// sees. Pass a DataSet to get the row back.
			if (ds == null) ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME);

			// The column names must match the SourceColumn values set in Update(DbTransaction).
			// Otherwise the parameters of the update procedure get no values from the row.
			ds.Tables[TABLE_NAME].Columns.Add("ProfileID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("DesiredName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LinkPath", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SeenByAdmin", typeof(bool));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
		// Null references are written as DBNull.Value, because a DataRow column stores a missing
		// value as DBNull rather than null.
		if (ProfileID == null) dr["ProfileID"] = DBNull.Value; else dr["ProfileID"] = ProfileID;
		if (DesiredName == null) dr["DesiredName"] = DBNull.Value; else dr["DesiredName"] = DesiredName;
		if (LinkPath == null) dr["LinkPath"] = DBNull.Value; else dr["LinkPath"] = LinkPath;
		if (SeenByAdmin.HasValue == false) dr["SeenByAdmin"] = DBNull.Value; else dr["SeenByAdmin"] = SeenByAdmin;


		    ds.Tables[TABLE_NAME].Rows.Add(dr);
		} 

		/// <summary>
		/// Map from the incoming data row to the current object. 
		/// </summary>
		protected void MapFrom(DataRow dr)
		{

		     // map to ProfileID column.
		     {
		          // DBNull in a column becomes null on the property, so an unset database value
		          // reads back as null rather than an empty string or false.
		          if (dr["ProfileID"] == DBNull.Value) { string c_null = null; ProfileID = c_null; }
		          else ProfileID = Convert.ToString(dr["ProfileID"]);
		     }
		     // map to DesiredName column.
		     {
		          if (dr["DesiredName"] == DBNull.Value) { string c_null = null; DesiredName = c_null; }
		          else DesiredName = Convert.ToString(dr["DesiredName"]);
		     }
		     // map to LinkPath column.
		     {
		          if (dr["LinkPath"] == DBNull.Value) { string c_null = null; LinkPath = c_null; }
		          else LinkPath = Convert.ToString(dr["LinkPath"]);
		     }
		     // map to SeenByAdmin column.
		     {
		          if (dr["SeenByAdmin"] == DBNull.Value) { System.Nullable<bool> c_null = null; SeenByAdmin = c_null; }
		          else SeenByAdmin = Convert.ToBoolean(dr["SeenByAdmin"]);
		     }

		}

		/// <summary>
		/// Maps the data from the incoming dataset into 
		/// a Profiles collection.
		/// </summary>
		/// <returns>Profiles[]</returns>
		public static Profiles[] MapFrom(DataSet ds)
		{
			// The list stays empty when the table has no rows, so a search with no match returns
			// an empty array, not null.
			List<Profiles> elements = new List<Profiles>(); 

			if (ds == null) 
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return (elements.ToArray());

			if (ds.Tables[TABLE_NAME] == null) 
				throw new ApplicationException("Cannot find table [velveria].[Profiles] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) 
				throw new ApplicationException("Table [velveria].[Profiles] is empty.");
			// Results keep the row order returned by the procedure, one new Profiles per row.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Profiles _profiles = new Profiles();
				_profiles.MapFrom(dr);
				elements.Add(_profiles); 
			}

			return (elements.ToArray()); 
		}
		#endregion

		
		#region CRUD Methods

		/// <summary>
		/// Gets an instance of Profiles class. 
		/// </summary>
		/// <returns>Profiles</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Profiles Get(string profileID)
		{
			DataSet ds;
			Database db = null; 
			string cmdText = null; 
			DbCommand cmd = null; 
			Profiles _profiles = new Profiles(); 

			db = DatabaseFactory.CreateDatabase();
			cmdText = "[velveria].Profiles_SELECT";

			// The values are matched to the procedure's parameters by position, not by name. The
			// array order must follow the parameter order declared by Profiles_SELECT.
			cmd = db.GetStoredProcCommand(cmdText, new object[]{profileID});
			ds = db.ExecuteDataSet(cmd);

	       	// A missing profile raises an ApplicationException rather than returning null. Only
	       	// the first row is mapped, even if the procedure returns more than one.
	       	if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get Profiles ID:" + profileID.ToString() + " from Database.");

	       	ds.Tables[0].TableName = TABLE_NAME;
			_profiles.MapFrom(ds.Tables[0].Rows[0]);
			
			return(_profiles); 

		} 

		/// <summary>
		/// Inserts a record into the Profiles table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Insert(string profileID, string desiredName, string linkPath, System.Nullable<bool> seenByAdmin, DbTransaction transaction)
		{
		     // execute the sp to update the database. 
		     {
			     Database db = DatabaseFactory.CreateDatabase();
				 string cmdText = "[velveria].Profiles_INSERT";
				// The values are matched to parameters by position, so their order must follow
				// Profiles_INSERT. The scalar result is not used.
				DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{profileID, desiredName, linkPath, seenByAdmin});
				// A non-null transaction makes the insert part of the caller's unit of work.
				// Committing or rolling back stays with the caller.
				if (transaction == null) db.ExecuteScalar(cmd);
				else db.ExecuteScalar(cmd, transaction);
		     }

		}
		/// <summary>
		/// Inserts a record into the Profiles table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string profileID, string desiredName, string linkPath, System.Nullable<bool> seenByAdmin)
		{
			Insert(profileID, desiredName, linkPath, seenByAdmin, null); 
		}
		/// <summary>
		/// Inserts a record into the Profiles table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.ProfileID, this.DesiredName, this.LinkPath, this.SeenByAdmin, transaction); 
		}
		/// <summary>
		/// Inserts a record into the Profiles table.
		/// </summary>
		public void Insert()
		{
			Insert(null); 
		}
		/// <summary>
		/// Updates a record in the Profiles table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public static void Update(string profileID, string desiredName, string linkPath, System.Nullable<bool> seenByAdmin, DbTransaction transaction)
		{
			// create the stored procedure command. 

			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[velveria].Profiles_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(cmdText);

			// DiscoverParameters reads the parameter list from the database, so the names used
			// below must exist on Profiles_UPDATE. A wrong name fails when the indexer looks it
			// up.
			db.DiscoverParameters(cmd); 

			cmd.Parameters["@profileID"].Value = profileID; 
			cmd.Parameters["@desiredName"].Value = (object)desiredName ?? DBNull.Value; 
			cmd.Parameters["@linkPath"].Value = (object)linkPath ?? DBNull.Value; 
			cmd.Parameters["@seenByAdmin"].Value = (object)seenByAdmin ?? DBNull.Value; 

			if (transaction == null) db.ExecuteNonQuery(cmd);
			else db.ExecuteNonQuery(cmd, transaction);
		}
		/// <summary>
		/// Updates a record in the Profiles table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string profileID, string desiredName, string linkPath, System.Nullable<bool> seenByAdmin)
		{
			Update(profileID, desiredName, linkPath, seenByAdmin, null); 
		}
		/// <summary>
		/// Updates a record in the Profiles table. 
		/// </summary>
		public static void Update(Profiles profiles)
		{
			profiles.Update(); 
		}		
		/// <summary>
		/// Updates a record in the Profiles table. 
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public static void Update(Profiles profiles, DbTransaction transaction)
		{
			profiles.Update(transaction); 
		}
		/// <summary>
		/// Updates a record in the Profiles table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Update(DbTransaction transaction)
		{

			// create the stored procedure command. 

			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[velveria].Profiles_UPDATE";
			DbCommand cmd = db.GetStoredProcCommand(cmdText);

			db.DiscoverParameters(cmd); 

			// SourceColumn ties each parameter to a DataRow column, so UpdateDataSet fills the
			// values from the row built by MapTo.
			cmd.Parameters["@profileID"].SourceColumn = "ProfileID";
			cmd.Parameters["@desiredName"].SourceColumn = "DesiredName";
			cmd.Parameters["@linkPath"].SourceColumn = "LinkPath";
			cmd.Parameters["@seenByAdmin"].SourceColumn = "SeenByAdmin";

			DataSet ds = new DataSet(); 
			MapTo(ds);
			// AcceptChanges turns the new row from Added into Unchanged. SetModified then marks it
			// Modified, so UpdateDataSet runs only the update command given here. The insert and
			// delete commands are null.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified(); 

			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, UpdateBehavior.Standard);
			else db.UpdateDataSet(ds, TABLE_NAME, null, cmd, null, transaction);

		}
		/// <summary>
		/// Updates a record in the Profiles table.
		/// </summary>
		public void Update()
		{
			// The cast picks the instance overload. A bare null would also match the static
			// Update(Profiles).
			Update((DbTransaction)null); 
		}
		/// <summary>
		/// Delete a record from the Profiles table.
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string profileID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[velveria].Profiles_DELETE";
			// The ID is bound by position to the first parameter of Profiles_DELETE.
			DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{profileID});
			
			if (transaction != null) 
			{
				db.ExecuteNonQuery(cmd, transaction); 
			}
			else
			{
				db.ExecuteNonQuery(cmd); 
			}
			

		} 
		/// <summary>
		/// Delete a record from the Profiles table.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string profileID)
		{
			// delete from the database. 
			Delete(profileID, null);
		} 
		/// <summary>
		/// Delete from the Profiles table. 
		/// </summary>
		/// <param name="transaction">Transaction object. null if not used.</param>
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string cmdText = "[velveria].Profiles_DELETE";
			// The delete key is this object's ProfileID. The other properties play no part.
			DbCommand cmd = db.GetStoredProcCommand(cmdText, new object[]{this.ProfileID});
			
			if (transaction != null) 
			{
				db.ExecuteNonQuery(cmd, transaction); 
			}
			else
			{
				db.ExecuteNonQuery(cmd); 
			}			

		}
		/// <summary>
		/// Delete from the Profiles table. 
		/// </summary>
		public void Delete()
		{
			// The cast is needed because a bare null would also match the static Delete(string).
			Delete((DbTransaction)null); 
		}
		
		/// <summary>
		/// Search for Profiles records.	
		/// </summary>
		/// <returns>Profiles[]</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Profiles[] Search(string profileID, string desiredName, string linkPath, System.Nullable<bool> seenByAdmin)
		{
			DataSet ds;
			Database db = null; 
			string cmdText = null; 
			DbCommand cmd = null; 

			db = DatabaseFactory.CreateDatabase();
			cmdText = "[velveria].Profiles_SEARCH";

			// Null arguments are passed through as the search values. Search() uses all nulls for
			// the wildcard search, so the procedure decides what a null filter means.
			cmd = db.GetStoredProcCommand(cmdText, new object[]{profileID, desiredName, linkPath, seenByAdmin});
			ds = db.ExecuteDataSet(cmd);

       		// The procedure's first result table is renamed so that MapFrom(DataSet) finds it
       		// under TABLE_NAME.
       		ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds); 
		}
		/// <summary>
		/// Search for Profiles records. Each result row in the returned array is an
		/// instance of this object. 
		/// </summary>
		/// <param name="searchObject">Profiles</param>		
		/// <returns>Profiles[]</returns>
		public static Profiles[] Search(Profiles searchObject)
		{
			return Search(searchObject.ProfileID, searchObject.DesiredName, searchObject.LinkPath, searchObject.SeenByAdmin); 
		}
		/// <summary>
		/// Wild card all fields based search.
		/// </summary>		
		/// <returns>Profiles[]</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static Profiles[] Search()
		{
			return Search(null, null, null, null); 
		}

		#endregion		

	}

	#endregion 

}
