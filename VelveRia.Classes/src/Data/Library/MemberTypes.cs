using System;
using System.Data;
using System.Data.Common;
using System.Web.UI.WebControls;
using System.ComponentModel;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Xml.Serialization;

namespace VelveRia.Classes.Data.Library {
	/// <summary>
	/// Strongly typed MemberTypes object from [iLibrary].
	/// </summary>
	[Serializable()]
	[DataObject()]

	public class MemberTypes {

		#region Static fields

		/// <summary>
		/// This is the DataTable name used inside DataSets and for UpdateDataSet. The procedures
		/// are named separately.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[MemberTypes]";

		#endregion

		#region Properties

		private string _typeID;
		public string TypeID
		{
			get { return _typeID; }
			set { _typeID = value; }
		}

		private string _description;
		public string Description
		{
			get { return _description; }
			set { _description = value; }
		}

		private int? _maxFines;
		public int? MaxFines
		{
			get { return _maxFines; }
			set { _maxFines = value; }
		}

		private bool? _defaultFlg;
		public bool? DefaultFlg
		{
			get { return _defaultFlg; }
			set { _defaultFlg = value; }
		}

		#endregion

		#region Mapping Functions

		/// <summary>
		/// Builds a one-row DataSet from this object so Update can send it through UpdateDataSet.
		/// </summary>
		protected void MapTo(DataSet ds) {
			if (ds == null) ds = new DataSet();

			if (ds.Tables[TABLE_NAME] == null) ds.Tables.Add(TABLE_NAME); 

			// "Default_flg" is the column name that MapFrom and the update's SourceColumn both
			// expect.
			ds.Tables[TABLE_NAME].Columns.Add("TypeID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("MaxFines", typeof(int));
			ds.Tables[TABLE_NAME].Columns.Add("Default_flg", typeof(bool));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			// A DataRow holds DBNull, not null, for a missing value. Each nullable field is
			// converted here.
			if (this.TypeID == null) dr["TypeID"] = DBNull.Value; 
			else dr["TypeID"] = this.TypeID;
			if (this.Description == null) dr["Description"] = DBNull.Value; 
			else dr["Description"] = this.Description;
			if (!this.MaxFines.HasValue) dr["MaxFines"] = DBNull.Value; 
			else dr["MaxFines"] = this.MaxFines;
			if (!this.DefaultFlg.HasValue) dr["Default_flg"] = DBNull.Value; 
			else dr["Default_flg"] = this.DefaultFlg;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Maps from a DataRow from [iLibrary].[MemberTypes].
		/// </summary>
		/// <param name="dr">The source DataRow</param>
		protected void MapFrom(DataRow dr)
		{
			// Reverses MapTo, turning DBNull back into null. Convert takes whatever type the
			// column was read as. For example, a MaxFines stored as 5 in any numeric column
			// becomes 5.
			if (dr["TypeID"] == DBNull.Value) this.TypeID = null;
			else this.TypeID = Convert.ToString(dr["TypeID"]);
			if (dr["Description"] == DBNull.Value) this.Description = null;
			else this.Description = Convert.ToString(dr["Description"]);
			if (dr["MaxFines"] == DBNull.Value) this.MaxFines = null;
			else this.MaxFines = Convert.ToInt32(dr["MaxFines"]);
			if (dr["Default_flg"] == DBNull.Value) this.DefaultFlg = null;
			else this.DefaultFlg = Convert.ToBoolean(dr["Default_flg"]);
		}

		#endregion

		/// <summary>
		/// Builds one object per row of the TABLE_NAME table. An empty table gives an empty array.
		/// </summary>
		public static MemberTypes[] MapFrom(DataSet ds)
		{
			List<MemberTypes> group = new List<MemberTypes>();

			if (ds == null) throw new ApplicationException("Cannot map to dataset null.");

			// An empty table is returned as an empty array, before the checks below are reached.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return group.ToArray();

			if (ds.Tables[TABLE_NAME] == null) throw new ApplicationException("Cannot find table [iLibrary].[MemberTypes] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw new ApplicationException("Table [iLibrary].[MemberTypes] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) {
				MemberTypes row = new MemberTypes();
				row.MapFrom(dr);
				group.Add(row);
			}

			return group.ToArray();
		}

		#region Select

		#region Get

		/// <summary>
		/// Get a MemberTypes object.
		/// </summary>
		/// <param name="typeID"></param>
		/// <returns>Returns a single MemberTypes object, or THROWS AN EXCEPTION!!!</returns>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static MemberTypes Get(string typeID) {
			MemberTypes row = new MemberTypes();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_SELECT";
			// Values are bound by position, so they must follow the procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { 
				typeID });
			DataSet ds = database.ExecuteDataSet(dbCommand);

			// There is no null return. A missing row always throws, and only the first row is
			// mapped.
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new ApplicationException("Could not get MemberTypes ID:" + typeID.ToString() + " from Database.");

			// The result table is renamed so it can be found under TABLE_NAME later.
			ds.Tables[0].TableName = TABLE_NAME;

			row.MapFrom(ds.Tables[0].Rows[0]);
			
			return row;
		}

		#endregion

		#region Insert

        /// <summary>
        /// Insert a new MemberTypes object into tranasction
		/// </summary>
		/// <param name="typeID"></param>
		/// <param name="description"></param>
		/// <param name="maxFines"></param>
		/// <param name="defaultFlg"></param>
        /// <param name="transaction">The DbTransaction to insert under.</param>
        public void Insert(string typeID, string description, int? maxFines, bool? defaultFlg, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_INSERT";


			// Argument order must match MemberTypes_INSERT's parameters. A null maxFines or
			// defaultFlg is passed as a null value.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { 
				typeID,
				description,
				maxFines,
				defaultFlg } );

			// Without a transaction the call runs on its own. With one, it joins the caller's
			// transaction, and committing or rolling back is left to the caller.
			if (transaction == null) database.ExecuteScalar(dbCommand);
			else database.ExecuteScalar(dbCommand, transaction);
		}

        /// <summary>
        /// Insert a new MemberTypes object.
		/// </summary>
		/// <param name="typeID"></param>
		/// <param name="description"></param>
		/// <param name="maxFines"></param>
		/// <param name="defaultFlg"></param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string typeID, string description, int? maxFines, bool? defaultFlg) {
            // Passing null means no transaction.
            this.Insert(typeID, description, maxFines, defaultFlg, null);
        }

        /// <summary>
		/// Insert this object into the database using the given transaction.
		/// </summary>
		/// <param name="transaction">The DbTransaction to use.</param>
        public void Insert(DbTransaction transaction) {
            // Sends this object's current property values.
            this.Insert(TypeID, Description, MaxFines, DefaultFlg, transaction);
        }

        /// <summary>
		/// Insert this object into the database.
		/// </summary>
        public void Insert() {
            this.Insert(null);
        }
		#endregion

		#region Update

        /// <summary>
        /// Update a MemberTypes object inside the given transaction
		/// </summary>
		/// <param name="typeID"></param>
		/// <param name="description"></param>
		/// <param name="maxFines"></param>
		/// <param name="defaultFlg"></param>
        /// <param name="transaction">The DbTransaction to update inside</param>
        public static void Update(string typeID, string description, int? maxFines, bool? defaultFlg, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_UPDATE";
			

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            // The procedure is asked for its parameters so they can be set by name. The names used
            // below must match the procedure's own names.
            database.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@typeID"].Value = (object)typeID ?? DBNull.Value;
            dbCommand.Parameters["@description"].Value = (object)description ?? DBNull.Value;
            dbCommand.Parameters["@maxFines"].Value = (object)maxFines ?? DBNull.Value;
            dbCommand.Parameters["@defaultFlg"].Value = (object)defaultFlg ?? DBNull.Value;

			// The same transaction rule applies as for Insert. A null transaction means the update
			// runs on its own.
			if (transaction == null) database.ExecuteNonQuery(dbCommand);
			else database.ExecuteNonQuery(dbCommand, transaction);
		}

        /// <summary>
        /// Update a MemberTypes object
		/// </summary>
		/// <param name="typeID"></param>
		/// <param name="description"></param>
		/// <param name="maxFines"></param>
		/// <param name="defaultFlg"></param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string typeID, string description, int? maxFines, bool? defaultFlg) {
            Update(typeID, description, maxFines, defaultFlg, null);
        }

        /// <summary>
        /// Forwards to the instance Update, so the object's values are what get written.
        /// </summary>
        public static void Update(MemberTypes memberTypes) {
            memberTypes.Update();
        }

        public static void Update(MemberTypes memberTypes, DbTransaction transaction) {
            memberTypes.Update(transaction);
        }

        /// <summary>
		/// Update this MemberTypes instance inside the given transaction.
		/// </summary>
        /// <param name="transaction">The DbTransaction to update within</param>
        public void Update(DbTransaction transaction) {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].MemberTypes_UPDATE";
            
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);
            // SourceColumn names must match the column names made in MapTo. The last one is
            // "Default_flg", not the property name. A mismatch leaves that parameter without a
            // value.
            dbCommand.Parameters["@typeID"].SourceColumn = "TypeID";
            dbCommand.Parameters["@description"].SourceColumn = "Description";
            dbCommand.Parameters["@maxFines"].SourceColumn = "MaxFines";
            dbCommand.Parameters["@defaultFlg"].SourceColumn = "Default_flg";

            DataSet ds = new DataSet();
            this.MapTo(ds);

            ds.AcceptChanges();
            // AcceptChanges turns the new Added row into Unchanged, and SetModified is only
            // allowed on an Unchanged row. Together they make UpdateDataSet send this row through
            // the update command. If the order is swapped, SetModified throws.
            ds.Tables[0].Rows[0].SetModified();

            // No insert or delete command is given, so only this Modified row is sent, through the
            // MemberTypes_UPDATE procedure.
            if (transaction == null) database.UpdateDataSet(ds, TABLE_NAME, null, 
                dbCommand, null, UpdateBehavior.Standard);
            else database.UpdateDataSet(ds, TABLE_NAME, null, 
                dbCommand, null, transaction);
        }

        /// <summary>
		/// Update this MemberTypes instance.
		/// </summary>
        public void Update() {
            // The cast is needed because a bare null would match both this method and the static
            // Update(MemberTypes).
            Update(null as DbTransaction);
        }

      	#endregion

		#region Delete

        /// <summary>
        /// Delete a MemberTypes object inside the given transaction.
		/// </summary>
        /// <param name="typeID">The typeID.</param>
        /// <param name="transaction">The DbTransaction to delete within.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string typeID, DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { 
				typeID } ); 
                
			// The procedure is called with only the type code. With a transaction, the delete
			// waits on the caller's commit.
			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		}

        /// <summary>
		/// Delete a MemberTypes object.
		/// </summary>
        /// <param name="typeID">The typeID.</param>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string typeID) {
            Delete(typeID, null);
        }

		/// <summary>
		/// Delete this instance of MemberTypes inside the given transaction.
		/// </summary>
        /// <param name="transaction">The DbTransaction to delete within.</param>
        public void Delete(DbTransaction transaction) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_DELETE";

			// Deletes by this object's current TypeID. Other fields are not sent.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { 
				TypeID } ); 

			if (transaction != null) {
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else {
				database.ExecuteNonQuery(dbCommand);
			}
		}

		/// <summary>
		/// Delete this instance of MemberTypes.
		/// </summary>
        public void Delete() {
            this.Delete(null);
        }

		#endregion

		#region Search
		
		/// <summary>
        /// Search for a particular kind of MemberTypes object.
		/// </summary>
		/// <param name="typeID"></param>
		/// <param name="description"></param>
		/// <param name="maxFines"></param>
		/// <param name="defaultFlg"></param>
		/// <returns>Returns an array of MemberTypes objects.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
        public static MemberTypes[] Search(string typeID, string description, int? maxFines, bool? defaultFlg) {
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].MemberTypes_SEARCH";

			// Argument order must match MemberTypes_SEARCH's parameters. The overloads below use
			// null for a field left out of the filter.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, new object[] { 
				typeID,
				description,
				maxFines,
				defaultFlg } ); 

			DataSet ds = database.ExecuteDataSet(dbCommand);

			// MapFrom(DataSet) looks the table up by TABLE_NAME, so it must be renamed first.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}

        /// <summary>
        /// Search for a particular kind of MemberTypes object given the filter.
        /// </summary>
        /// <param name="searchObject">A MemberTypes object which contains the seleciton filter.</param>
        /// <returns>Returns an array of MemberTypes objects.</returns>
        public static MemberTypes[] Search(MemberTypes searchObject)
        {
            // The object's fields are used as the filter. A null field is passed as null.
            return Search(searchObject.TypeID, searchObject.Description, searchObject.MaxFines, searchObject.DefaultFlg);
        }

        /// <summary>
		/// Search all MemberTypes objects.
		/// </summary>
		/// <returns>Returns an array of all MemberTypes objects.</returns>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static MemberTypes[] Search() {
            // Every filter is null here; this is what the all-rows overload relies on.
            return Search(null as string, null as string, null as int?, null as bool?);
		}

		#endregion

        #endregion
    }
}
