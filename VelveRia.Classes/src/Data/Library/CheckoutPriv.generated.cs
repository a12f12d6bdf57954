#region using directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlTypes;

using Microsoft.Practices.EnterpriseLibrary.Data;


#endregion

namespace VelveRia.Classes.Data.Library
{
    /// <summary>
    /// Business Entity for CHECKOUTPRIV - Generated from [iLibrary].[CheckoutPriv]
    /// </summary>
    /// <remarks>Do not modify this class as it will be overwritten if the code is regenerated.</remarks>
    [System.SerializableAttribute()]
    [DataObject()]
    public class CheckoutPriv
    {
        #region Static Fields
        /// <summary>
        /// Name of the one table built by MapTo and given to the first result table in Get and
        /// Search. UpdateDataSet finds the row by it.
        /// </summary>
        private static readonly string TABLE_NAME = "[iLibrary].[CheckoutPriv]";
        #endregion
        #region Private Fields
        private string _checkID;

        private string _typeID;

        private int? _chkLimit;

        private int? _renLimit;

        #endregion
        #region Constructors
        public CheckoutPriv()
        {
        }
        #endregion

        #region Public Properties
        public string CheckID
        {
            get { return _checkID; }
            set { _checkID = value; }
        }

        public string TypeID
        {
            get { return _typeID; }
            set { _typeID = value; }
        }

        public int? ChkLimit
        {
            get { return _chkLimit; }
            set { _chkLimit = value; }
        }

        public int? RenLimit
        {
            get { return _renLimit; }
            set { _renLimit = value; }
        }


        #endregion

        #region Business Methods


        
        /// <summary>
        /// Builds one row from the current properties for the DataSet-based Update. Columns are
        /// added on each call, so the DataSet must not already contain them, or
        /// DuplicateNameException is thrown.
        /// </summary>
        protected void MapTo(DataSet ds)
        {
            if (ds == null)
                ds = new DataSet();

            if (ds.Tables[TABLE_NAME] == null)
                ds.Tables.Add(TABLE_NAME);

            ds.Tables[TABLE_NAME].Columns.Add("CheckID", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("TypeID", typeof(string));

            ds.Tables[TABLE_NAME].Columns.Add("ChkLimit", typeof(int));

            ds.Tables[TABLE_NAME].Columns.Add("RenLimit", typeof(int));

            DataRow dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is stored as DBNull so the adapter sends a database NULL.
            if (CheckID == null)
                dr["CheckID"] = DBNull.Value;
            else
                dr["CheckID"] = CheckID;

            if (TypeID == null)
                dr["TypeID"] = DBNull.Value;
            else
                dr["TypeID"] = TypeID;

            if (ChkLimit == null)
                dr["ChkLimit"] = DBNull.Value;
            else
                dr["ChkLimit"] = ChkLimit;

            if (RenLimit == null)
                dr["RenLimit"] = DBNull.Value;
            else
                dr["RenLimit"] = RenLimit;


            // The row starts in the Added state, and Update relies on that before calling
            // SetModified.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }


        /// <summary>
        /// Every column read here must exist in the row. DBNull becomes null, and other values are
        /// converted to the property type.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if (dr["CheckID"] == DBNull.Value)
                CheckID = null;
            else
                CheckID = Convert.ToString(dr["CheckID"]);

            if (dr["TypeID"] == DBNull.Value)
                TypeID = null;
            else
                TypeID = Convert.ToString(dr["TypeID"]);

            if (dr["ChkLimit"] == DBNull.Value)
                ChkLimit = null;
            else
                ChkLimit = Convert.ToInt32(dr["ChkLimit"]);

            if (dr["RenLimit"] == DBNull.Value)
                RenLimit = null;
            else
                RenLimit = Convert.ToInt32(dr["RenLimit"]);


        }

        /// <summary>
        /// Returns a collection of CheckoutPriv objects with the data contained in the DataSet.
        /// This DataSet should be the one that is returned from a call to the Search methods.
        /// </summary>
        public static CheckoutPriv[] MapFrom(DataSet ds)
        {
            List<CheckoutPriv> theCollection = new List<CheckoutPriv>();

            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            // No rows gives an empty array, not an exception.
            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return theCollection.ToArray();

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [iLibrary].[CheckoutPriv] in DataSet.");

            if (ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new ApplicationException("Table [iLibrary].[CheckoutPriv] is empty.");

            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                CheckoutPriv checkoutPriv = new CheckoutPriv();

                checkoutPriv.MapFrom(dr);

                theCollection.Add(checkoutPriv);
            }

            return theCollection.ToArray();

        }
        #endregion

        #region Data Methods
        /// <summary>
        /// Selects a single record from the table.  Note that this method uses a Stored Procedure called 
        /// CheckoutPriv_SELECT.  This may have been customized by your development team.  It is recommended 
        /// that you verify the functionality of the Stored Procedure to ensure that it is compatible with 
        /// this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static CheckoutPriv Get(string checkID, string typeID)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_SELECT";
            // The record key is the pair checkID and typeID, passed by position in the procedure's
            // parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, checkID, typeID);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            // Only the first row is used. Both keys must be non-null, since ToString on a null key
            // throws NullReferenceException first. The keys are joined with no separator, so "A1"
            // and "7" appear as "ID:A17".
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get CheckoutPriv ID:" + checkID.ToString() + typeID.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
 
               CheckoutPriv checkoutPriv = new CheckoutPriv();

            checkoutPriv.MapFrom(ds.Tables[0].Rows[0]);

            return checkoutPriv;

        }







        /// <summary>
        /// Executes the Insert Stored Procedure of the data layer object using the property values of the BLL object.  This method
        /// assumes that a database transaction is not active.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string checkID, string typeID, int? chkLimit, int? renLimit)
        {
            Insert(checkID, typeID, chkLimit, renLimit, null);
        }

        /// <summary>
        /// Inserts using the current transaction on the passed in DbTransaction
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            // The current property values are inserted, including both key parts supplied by the
            // caller.
            Insert(CheckID, TypeID, ChkLimit, RenLimit, transaction);
        }

        /// <summary>
        /// Inserts without using a transaction.
        /// </summary>
        public void Insert()
        {
            Insert(null);
        }

        /// <summary>
        /// Executes the Insert Stored Procedure of the data layer object using the property values of the BLL object.  This method
        /// permits the use of a database transaction.  No commit or rollback is performed.
        /// </summary>
        public void Insert(string checkID, string typeID, int? chkLimit, int? renLimit, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, checkID, typeID, chkLimit, renLimit);

            // The scalar result is discarded. The key is what the caller supplied, so this
            // instance is not changed.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);

        }




        /// <summary>
        /// Updates a record in the table.  Note that this method uses a Stored Procedure called CheckoutPriv_UPDATE.  
        /// This may have been customized by your development team.  It is recommended that you verify the functionality 
        /// of the Stored Procedure to ensure that it is compatible with this method.
        /// </summary>
        public static void Update(string checkID, string typeID, int? chkLimit, int? renLimit, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            // The discovered parameter names must match the names used below, or the indexer
            // throws.
            database.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@checkID"].Value = (object)checkID ?? DBNull.Value;
            dbCommand.Parameters["@typeID"].Value = (object)typeID ?? DBNull.Value;
            dbCommand.Parameters["@chkLimit"].Value = (object)chkLimit ?? DBNull.Value;
            dbCommand.Parameters["@renLimit"].Value = (object)renLimit ?? DBNull.Value;


            // With a transaction, no commit or rollback happens here, and the caller owns both.
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);

        }

        /// <summary>
        /// Updates a record in the table using a non-dataset call.  A transaction is not active.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string checkID, string typeID, int? chkLimit, int? renLimit)
        {
            Update(checkID, typeID, chkLimit, renLimit, null);
        }

        /// <summary>
        /// Updates a record in the table.  A transaction is not active.
        /// </summary>
        public static void Update(CheckoutPriv checkoutPriv)
        {
            checkoutPriv.Update();
        }

        /// <summary>
        /// Updates a record in the table.
        /// </summary>
        public static void Update(CheckoutPriv checkoutPriv, DbTransaction transaction)
        {
            checkoutPriv.Update(transaction);
        }

        /// <summary>
        /// Updates a record in the table.  
        /// </summary>
        public void Update(DbTransaction transaction)
        {

            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            database.DiscoverParameters(dbCommand);

            // Each SourceColumn must match a column name created by MapTo so the adapter can read
            // the value from the row.
            dbCommand.Parameters["@checkID"].SourceColumn = "CheckID";
            dbCommand.Parameters["@typeID"].SourceColumn = "TypeID";
            dbCommand.Parameters["@chkLimit"].SourceColumn = "ChkLimit";
            dbCommand.Parameters["@renLimit"].SourceColumn = "RenLimit";

            DataSet ds = new DataSet();
            MapTo(ds);

            // Commit all Changes


            ds.AcceptChanges();
            // AcceptChanges must run first, because SetModified throws on a row still in the Added
            // state.
            ds.Tables[0].Rows[0].SetModified(); // If this line is omitted no updates will occur.

            // Only an update command is given, so only the Modified row can be processed.
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }

        /// <summary>
        /// Updates a record in the table.  Transactions are not used.
        /// </summary>
        public void Update()
        {
            Update((DbTransaction)null);
        }

        /// <summary>
        /// Deletes a record from the table.  Note that this method uses a Stored Procedure called 
        /// CheckoutPriv_DELETE.  This may have been customized by your development team.  It is 
        /// recommended that you verify the functionality of the Stored Procedure to ensure
        /// that it is compatible with this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string checkID, string typeID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, checkID, typeID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }

        }

        /// <summary>
        /// Deletes a record from the table.  Note that this method uses a Stored Procedure called 
        /// CheckoutPriv_DELETE.  This may have been customized by your development team.  It is 
        /// recommended that you verify the functionality of the Stored Procedure to ensure
        /// that it is compatible with this method.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string checkID, string typeID)
        {
            Delete(checkID, typeID, null);
        }

        /// <summary>
        /// Deletes a record from the table.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_DELETE";

            // Unlike LogItems, the key properties keep their values after the delete.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, CheckID, TypeID);

            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }

        }

        /// <summary>
        /// Deletes a record from the table.
        /// </summary>
        public void Delete()
        {
            // Delete(DbTransaction) is the only one-argument overload, so null binds to it without
            // a cast.
            Delete(null);
        }

        /// <summary>
        /// Gets a collection of CheckoutPriv objects from the data source.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static CheckoutPriv[] Search(string checkID, string typeID, int? chkLimit, int? renLimit)
        {
            Database database = DatabaseFactory.CreateDatabase();

            string sqlCommand = "[iLibrary].CheckoutPriv_SEARCH";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, checkID, typeID, chkLimit, renLimit);

            DataSet ds = database.ExecuteDataSet(dbCommand);

            // The first result set is renamed so MapFrom can find it. The procedure must return at
            // least one result set.
            ds.Tables[0].TableName = TABLE_NAME;

            return MapFrom(ds);
        }

        /// <summary>
        /// Gets a collection of CheckoutPriv objects from the data source based on the input search object containing the parameters for the filter.
        /// </summary>
        /// <param name="searchObject">A CheckoutPriv object containing the properties to be used as parameters.</param>
        public static CheckoutPriv[] Search(CheckoutPriv searchObject)
        {
            // searchObject must not be null, and its four properties become the filter values.
            return Search(searchObject.CheckID, searchObject.TypeID, searchObject.ChkLimit, searchObject.RenLimit);
        }

        /// <summary>
        /// Gets all CheckoutPriv objects from the data source.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static CheckoutPriv[] Search()
        {
            // Passing all four filters as null asks for every record.
            return Search(null,null,null,null);
        }
		
        #endregion

        #region GetStructure
        #endregion



    }// End of Class
} // End Namespace
