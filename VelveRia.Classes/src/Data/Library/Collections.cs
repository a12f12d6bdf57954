/*
 * Maps one library collection record between nullable typed properties and ADO.NET DataRows. It
 * also runs select, search, insert, update and delete through stored procedures in the iLibrary
 * schema, using the Enterprise Library Database object. Reads go from procedure to DataSet, rename
 * the first table to TABLE_NAME, then map each row through MapFrom. Writes either pass values
 * straight to a procedure, or, for the instance Update, build a one-row DataSet with MapTo and
 * push it through UpdateDataSet. Each write has an overload taking a DbTransaction, and passing
 * null runs the command without one.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Data.Common;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Web;
using System.Web.Security;
using VelveRia.Classes;

namespace VelveRia.Classes.Data.Library
{
    [Serializable]
    [DataObject]
    public class Collections
    {

        #region Properties

        private string _collectID;

        public string CollectID
        {
            get { return _collectID; }
            set { _collectID = value; }

        }
        private string _description;

        public string Description
        {
            get { return _description; }
            set { _description = value; }

        }
        /// <summary>
        /// Nullable so an absent database value round-trips as null: MapTo stores null as DBNull
        /// and MapFrom turns DBNull back into null; DaysDue and DayFine work the same way.
        /// </summary>
        private bool? _defaultFlg;

        public bool? DefaultFlg
        {
            get { return _defaultFlg; }
            set { _defaultFlg = value; }

        }
        private int? _daysDue;

        public int? DaysDue
        {
            get { return _daysDue; }
            set { _daysDue = value; }

        }
        private double? _dayFine;

        public double? DayFine
        {
            get { return _dayFine; }
            set { _dayFine = value; }

        }

        #endregion

        #region Dataset Mapping
        /// <summary>
        /// Reads rename the first result table to this name so MapFrom(DataSet) can find it, and
        /// MapTo creates its table under it.
        /// </summary>
        private static readonly string TABLE_NAME = "[iLibrary].[Collections]";

        /// <summary>
        /// Adds the five columns and appends one row holding this object's values. The column
        /// names, including Default_flg, must match the SourceColumn names set in
        /// Update(DbTransaction), because that is how the adapter reads parameter values from the
        /// row.
        /// </summary>
        protected void MapTo( DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("CollectID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Default_flg", typeof(System.Boolean));
            ds.Tables[TABLE_NAME].Columns.Add("DaysDue", typeof(System.Int32));
            ds.Tables[TABLE_NAME].Columns.Add("DayFine", typeof(System.Double));
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // Each null property becomes DBNull in the cell; for example DaysDue null gives
            // DBNull, while DaysDue 14 gives 14.
            if (CollectID == null)
                dr["CollectID"] = DBNull.Value;
            else
                dr["CollectID"] = CollectID;
            if (Description == null)
                dr["Description"] = DBNull.Value;
            else
                dr["Description"] = Description;
            if (DefaultFlg == null)
                dr["Default_flg"] = DBNull.Value;
            else
                dr["Default_flg"] = DefaultFlg;
            if (DaysDue == null)
                dr["DaysDue"] = DBNull.Value;
            else
                dr["DaysDue"] = DaysDue;
            if (DayFine == null)
                dr["DayFine"] = DBNull.Value;
            else
                dr["DayFine"] = DayFine;
            // The row enters the table in the Added state; Update(DbTransaction) then changes that
            // state before sending it.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
        
        /// <summary>
        /// Fills the properties from one row that must contain all five column names, or the
        /// indexer throws. DBNull becomes null and anything else goes through Convert; for example
        /// a DayFine cell of 0.5 gives 0.5, and an integer 1 in Default_flg converts to true.
        /// </summary>
        protected void MapFrom( DataRow dr)
        {
			if (dr["CollectID"] == DBNull.Value)
				CollectID = null;
			else
				CollectID =  Convert.ToString(dr["CollectID"]);
			if (dr["Description"] == DBNull.Value)
				Description = null;
			else
				Description =  Convert.ToString(dr["Description"]);
			if (dr["Default_flg"] == DBNull.Value)
				DefaultFlg = null;
			else
				DefaultFlg =  Convert.ToBoolean(dr["Default_flg"]);
			if (dr["DaysDue"] == DBNull.Value)
				DaysDue = null;
			else
				DaysDue =  Convert.ToInt32(dr["DaysDue"]);
			if (dr["DayFine"] == DBNull.Value)
				DayFine = null;
			else
				DayFine =  Convert.ToDouble(dr["DayFine"]);

        }
        
        /// <summary>
        /// Builds one new instance per row of the TABLE_NAME table, in row order: a table with
        /// three rows yields a three-element array, an empty table an empty array, and a null
        /// DataSet throws ApplicationException.
        /// </summary>
        public static Collections[] MapFrom(DataSet ds)
        {
            List<Collections> ret = new List<Collections>();
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return ret.ToArray();
            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [iLibrary].[Collections] in DataSet.");
            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [iLibrary].[Collections] is empty.");
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                Collections p = new Collections();
                p.MapFrom(dr);
                ret.Add(p);
            }
            return ret.ToArray();
        }
                
        #endregion

        #region Retrieving
        /// <summary>
        /// Runs the SELECT procedure with collectID as its only value and maps just the first
        /// returned row; if no rows come back it throws ApplicationException naming the ID.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Collections Get(string collectID)
        {
            DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_SELECT";
		    // When given values, GetStoredProcCommand discovers the procedure's parameters and
		    // assigns the values in declaration order, so argument order must match the procedure.
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName, collectID);
		    ds = db.ExecuteDataSet(oCommand);
		    if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get Collections ID:"+collectID.ToString()+" from Database.");
		    ds.Tables[0].TableName = TABLE_NAME;
            Collections ret = new Collections();
            ret.MapFrom(ds.Tables[0].Rows[0]);
            return ret;
        }
        #endregion

        #region Operations
        /// <summary>
        /// Passes the five values in order to the INSERT procedure. The ExecuteScalar result is
        /// discarded, so nothing the procedure returns reaches the caller.
        /// </summary>
        public void Insert( string collectID, string description, bool? defaultFlg, int? daysDue, double? dayFine, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_INSERT";
		    
            DbCommand oCommand = db.GetStoredProcCommand(sProcName, collectID, description, defaultFlg, daysDue, dayFine);
		    if (transaction == null)
			    db.ExecuteScalar(oCommand);
		    else
			    db.ExecuteScalar(oCommand,transaction);
        }
        /// <summary>
        /// Default insert method for data source controls; runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert( string collectID, string description, bool? defaultFlg, int? daysDue, double? dayFine)
        {
            Insert(collectID, description, defaultFlg, daysDue, dayFine, null);
        }
        /// <summary>
        /// Inserts the current property values of this instance.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(this.CollectID, this.Description, this.DefaultFlg, this.DaysDue, this.DayFine, transaction);

        }
        public void Insert()
        {
            Insert(null);
        }
        /// <summary>
        /// Discovers the parameters and then sets each one by name, converting null to DBNull so
        /// the procedure receives SQL NULL. The parameter names here must match the procedure's
        /// own.
        /// </summary>
        public static void Update( string collectID, string description, bool? defaultFlg, int? daysDue, double? dayFine, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_UPDATE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName);
    		
		    db.DiscoverParameters(oCommand);
		    oCommand.Parameters["@collectID"].Value = (object)collectID ?? DBNull.Value;
		    oCommand.Parameters["@description"].Value = (object)description ?? DBNull.Value;
		    oCommand.Parameters["@defaultFlg"].Value = (object)defaultFlg ?? DBNull.Value;
		    oCommand.Parameters["@daysDue"].Value = (object)daysDue ?? DBNull.Value;
		    oCommand.Parameters["@dayFine"].Value = (object)dayFine ?? DBNull.Value;

		    if (transaction == null)
			    db.ExecuteNonQuery(oCommand);
		    else
			    db.ExecuteNonQuery(oCommand, transaction);        
        }
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update( string collectID, string description, bool? defaultFlg, int? daysDue, double? dayFine)
        {
            Update(collectID, description, defaultFlg, daysDue, dayFine, null);
        }
        /// <summary>
        /// Delegates to the instance Update, which uses the DataSet path rather than the value path
        /// above.
        /// </summary>
        public static void Update(Collections collections)
        {
            collections.Update();
        }
        public static void Update(Collections collections, DbTransaction transaction)
        {
            collections.Update( transaction);
        }
        /// <summary>
        /// Updates through the adapter path: parameters are bound to row columns, a one-row DataSet
        /// is built from this object, and UpdateDataSet sends that row to the UPDATE command. No
        /// insert or delete command is given, so only a Modified row can be processed.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
    		    DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_UPDATE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName);
		    db.DiscoverParameters(oCommand);
		    // SourceColumn tells the adapter which DataTable column feeds each parameter; note
		    // that @defaultFlg reads from the Default_flg column.
		    oCommand.Parameters["@collectID"].SourceColumn = "CollectID";
		    oCommand.Parameters["@description"].SourceColumn = "Description";
		    oCommand.Parameters["@defaultFlg"].SourceColumn = "Default_flg";
		    oCommand.Parameters["@daysDue"].SourceColumn = "DaysDue";
		    oCommand.Parameters["@dayFine"].SourceColumn = "DayFine";
		    
            ds = new DataSet();
            this.MapTo(ds);
		    // AcceptChanges moves the row from Added to Unchanged, and SetModified then marks it
		    // Modified. Left Added, the row would need the missing insert command; left Unchanged,
		    // nothing would be sent.
		    ds.AcceptChanges();
		    ds.Tables[0].Rows[0].SetModified();
		    // Without a transaction the Standard behaviour is used; the transaction overload runs
		    // the update inside the caller's transaction.
		    if (transaction == null)
			    db.UpdateDataSet(ds, ds.Tables[0].TableName, null, oCommand, null, UpdateBehavior.Standard);
		    else
			    db.UpdateDataSet(ds, ds.Tables[0].TableName, null, oCommand, null, transaction);
        }
        public void Update()
        {
            this.Update(null);
        }
        /// <summary>
        /// Deletes by ID alone, passed in order to the DELETE procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete( string collectID, DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_DELETE";
		    
            DbCommand oCommand = db.GetStoredProcCommand(sProcName, collectID);
		    if (transaction != null)
			    db.ExecuteNonQuery(oCommand, transaction);
		    else
			    db.ExecuteNonQuery(oCommand);
        }
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string collectID)
        {
            Delete(collectID, null);
        }
        /// <summary>
        /// Same as the static Delete, but uses this instance's CollectID.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_DELETE";
		    
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName, this.CollectID);
		    if (transaction != null)
			    db.ExecuteNonQuery(oCommand, transaction);
		    else
			    db.ExecuteNonQuery(oCommand);
        }
        public void Delete()
        {
            this.Delete(null);
        }
        /// <summary>
        /// Sends all five criteria in order to the SEARCH procedure; how null criteria filter is up
        /// to the procedure. The first result table is renamed so MapFrom(DataSet) finds it.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static Collections[] Search(string collectID, string description, bool? defaultFlg, int? daysDue, double? dayFine)
        {
            DataSet ds;
		    Database db = DatabaseFactory.CreateDatabase();
		    string sProcName = "[iLibrary].Collections_SEARCH";
		    DbCommand oCommand = db.GetStoredProcCommand(sProcName,collectID, description, defaultFlg, daysDue, dayFine );
		    ds = db.ExecuteDataSet(oCommand);
		    ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        /// <summary>
        /// Uses an instance's properties as the search criteria.
        /// </summary>
        public static Collections[] Search(Collections searchObject)
        {
            return Search(searchObject.CollectID, searchObject.Description, searchObject.DefaultFlg, searchObject.DaysDue, searchObject.DayFine);
        }

        /// <summary>
        /// Default select method for data source controls; it passes null for every criterion.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static Collections[] Search()
        {
            return Search(null, null, null, null, null);

        }
                
        #endregion
    }
}
