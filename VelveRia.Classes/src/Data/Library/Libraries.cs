/*
 * Maps one row of [iLibrary].[Libraries] to an object with four string fields, and moves it to and
 * from the database through stored procedures on the database returned by
 * DatabaseFactory.CreateDatabase(). Reads go through Get or Search, which run a select procedure
 * and turn rows into objects with MapFrom. Insert and Delete pass values positionally to their
 * procedures. Update either sets the discovered parameters directly or builds a one-row DataSet
 * with MapTo and sends it through UpdateDataSet. Each write path has an overload taking a
 * DbTransaction, and a null transaction runs the command without one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
	/// <summary>
	/// Represents a record in table [iLibrary].[Libraries].
	/// </summary>
	[Serializable]
	[DataObject()]
	public class Libraries
	{
		#region "Constants"

		/// <summary>
		/// Search gives its result table this name before mapping, MapFrom(DataSet) looks rows up
		/// by it, and MapTo builds its table under it.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[Libraries]";

		#endregion

		#region "Constructors"


		public Libraries() {}

		#endregion
		#region "Properties"


		private string _libraryID;
		public string LibraryID
		{
			get
			{
				return _libraryID;  
			}
			set
			{
				_libraryID = value;
			}
		} 

		private string _library;
		public string Library
		{
			get
			{
				return _library;  
			}
			set
			{
				_library = value;
			}
		} 

		private string _parentLibrary;
		public string ParentLibrary
		{
			get
			{
				return _parentLibrary;  
			}
			set
			{
				_parentLibrary = value;
			}
		} 

		private string _location;
		public string Location
		{
			get
			{
				return _location;  
			}
			set
			{
				_location = value;
			}
		} 

		#endregion

		#region "Utility methods"


		/// <summary>
		/// Builds a one-row table holding this object's values, storing null properties as DBNull
		/// so the adapter sends SQL NULL. The four columns are added on every call, so it expects a
		/// DataSet that does not yet hold them; the instance Update passes a fresh one.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("LibraryID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Library", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ParentLibrary", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Location", typeof(string));

			// NewRow takes its schema from the four columns added just above, so it must come
			// after them.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (this.LibraryID == null) 
				dr["LibraryID"] = System.DBNull.Value;
			else dr["LibraryID"] = this.LibraryID;
			if (this.Library == null) 
				dr["Library"] = System.DBNull.Value;
			else dr["Library"] = this.Library;
			if (this.ParentLibrary == null) 
				dr["ParentLibrary"] = System.DBNull.Value;
			else dr["ParentLibrary"] = this.ParentLibrary;
			if (this.Location == null) 
				dr["Location"] = System.DBNull.Value;
			else dr["Location"] = this.Location;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads by column name, so the row must have LibraryID, Library, ParentLibrary and
		/// Location columns. DBNull becomes null and any other value goes through Convert.ToString.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			LibraryID = dr["LibraryID"] == System.DBNull.Value ? (string)null : Convert.ToString(dr["LibraryID"]);
			Library = dr["Library"] == System.DBNull.Value ? (string)null : Convert.ToString(dr["Library"]);
			ParentLibrary = dr["ParentLibrary"] == System.DBNull.Value ? (string)null : Convert.ToString(dr["ParentLibrary"]);
			Location = dr["Location"] == System.DBNull.Value ? (string)null : Convert.ToString(dr["Location"]);
		}
		
		/// <summary>
		/// Throws ApplicationException when the dataset or the named table is missing, but returns
		/// an empty array, not null, when the table has no rows. The caller must have renamed the
		/// result table to TABLE_NAME first, as Search does.
		/// </summary>
		public static Libraries[] MapFrom(DataSet ds)
		{
			List<Libraries> list  = new List<Libraries>();
				
			if (ds == null)
				throw(new System.ApplicationException("Cannot map to dataset null."));
			if (ds.Tables[TABLE_NAME] == null) 
				throw(new System.ApplicationException("Cannot find table [iLibrary].[Libraries] in DataSet."));
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return list.ToArray();	
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw(new System.ApplicationException("Table [iLibrary].[Libraries] is empty."));

			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{ 
				Libraries o = new Libraries();
				o.MapFrom(dr);
				list.Add(o);
			}

			return list.ToArray();
		}

		#endregion
	
		#region "Get methods"


		/// <summary>
		/// Runs the select procedure with the id as its only positional argument and maps only the
		/// first row, ignoring any others. A result with no rows throws ApplicationException with
		/// the id in the message.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Libraries Get(string libraryID)
		{
			DataSet dataSet;
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_SELECT";
			// Passing values to GetStoredProcCommand discovers the procedure's parameters and
			// assigns the values in order, so the argument order must match the procedure's
			// parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(cmd, libraryID);
			dataSet = database.ExecuteDataSet(dbCommand);
			
			//Ensure that there is a return set.
			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
				throw(new ApplicationException("Could not get Libraries ID:" + libraryID.ToString() + " from Database."));
		
			dataSet.Tables[0].TableName = TABLE_NAME;

			Libraries retVal = new Libraries();
			retVal.MapFrom(dataSet.Tables[0].Rows[0]);		
			return retVal;
		}

		#endregion

		#region "Insert methods"



		/// <summary>
		/// Runs the insert with ExecuteScalar and discards any value it returns. This overload uses
		/// only its arguments and never reads or changes the object's properties.
		/// </summary>
		public void Insert(string libraryID, string library, string parentLibrary,  string location, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd, libraryID, library, parentLibrary, location);
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
    [DataObjectMethod(DataObjectMethodType.Insert, true)]
    public void Insert(string libraryID, string library, string parentLibrary,  string location)
		{
			Insert(libraryID, library, parentLibrary, location, null);
		}

		
		/// <summary>
		/// Inserts the current property values; null properties are passed on as they are.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(this.LibraryID, this.Library, this.ParentLibrary, this.Location, transaction);
		}
		public void Insert()
		{
			Insert(null);
		}


		#endregion

		#region "Update methods"



		public static void Update(string libraryID, string library, string parentLibrary,  string location, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@libraryID"].Value = libraryID;
			dbCommand.Parameters["@library"].Value = (object)library ?? DBNull.Value;
			dbCommand.Parameters["@parentLibrary"].Value = (object)parentLibrary ?? DBNull.Value;
			dbCommand.Parameters["@location"].Value = (object)location ?? DBNull.Value;
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string libraryID, string library, string parentLibrary,  string location)
		{
			Update(libraryID, library, parentLibrary, location, null);
		}

		
		/// <summary>
		/// Forwards to the instance Update, so a null argument fails with NullReferenceException.
		/// </summary>
		public static void Update(Libraries libraries)
		{
			libraries.Update();
		}
		public static void Update(Libraries libraries, DbTransaction transaction)
		{
			libraries.Update(transaction);
		}
		/// <summary>
		/// Binds each discovered parameter to a column through SourceColumn. It then runs the
		/// procedure as the adapter's update command against the one-row table that MapTo builds
		/// from this object.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet dataSet;
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@libraryID"].SourceColumn = "LibraryID";
			dbCommand.Parameters["@library"].SourceColumn = "Library";
			dbCommand.Parameters["@parentLibrary"].SourceColumn = "ParentLibrary";
			dbCommand.Parameters["@location"].SourceColumn = "Location";
			dataSet = new DataSet();
			MapTo(dataSet);
			// AcceptChanges marks the new row Unchanged, and SetModified turns it to Modified. A
			// row left as Added would be routed to the insert command, which is null here, and an
			// Unchanged row would not be sent at all.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();
			// Without a transaction the call passes UpdateBehavior.Standard; the transaction
			// overload takes no behavior argument.
			if (transaction == null)
				database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, transaction);
		}
		public void Update()
		{
			Update((DbTransaction)null);
		}

		#endregion

		#region "Delete methods"



		/// <summary>
		/// Passes the id positionally to the delete procedure. This method tests the transaction
		/// branch first, the reverse of Insert and Update, with the same effect.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string libraryID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd, libraryID);
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string libraryID)
		{
			Delete(libraryID, null);
		}
		
		/// <summary>
		/// Works like the static Delete but takes the id from this object's LibraryID; no other
		/// property is used.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd, LibraryID);
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction);
			else
				database.ExecuteNonQuery(dbCommand);
		}
		public void Delete()
		{
			Delete((DbTransaction)null);
		}


		#endregion

		#region "Search methods"


		/// <summary>
		/// All four filters are passed positionally, and the procedure decides how null filters
		/// match. The first result table is renamed so that MapFrom(DataSet) can find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static Libraries[] Search(string libraryID, string library, string parentLibrary,  string location)
		{
			DataSet dataSet;
			Database database = DatabaseFactory.CreateDatabase();
			string cmd = "[iLibrary].Libraries_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(cmd, libraryID, library, parentLibrary, location);
			dataSet = database.ExecuteDataSet(dbCommand);
		
			dataSet.Tables[0].TableName = TABLE_NAME;
			return MapFrom(dataSet);
		}
		public static Libraries[] Search(Libraries searchObject)
		{
			return Search(searchObject.LibraryID, searchObject.Library, searchObject.ParentLibrary, searchObject.Location);
		}

        /// <summary>
        /// Passes null for every filter; the data-source attribute marks this overload as the
        /// default select.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Libraries[] Search()
		{
			return Search(null, null, null, null);
		}

		#endregion
	}
}
