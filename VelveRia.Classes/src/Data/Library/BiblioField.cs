using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.ComponentModel;

namespace VelveRia.Classes.Data.Library
{
    /// <summary>
    /// Represents an object for table [iLibrary].[BiblioField]
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class BiblioField
    {
        #region Instance Fields

        /// <summary>
        /// Each field mirrors one column of [iLibrary].[BiblioField]. Nullable types let a missing
        /// column value round-trip as null instead of 0.
        /// </summary>
        private string _bibID;
        private Nullable<int> _tag;
        private string _subField;
        private Nullable<int> _fieldID;
        private string _fieldData;
        #endregion

        #region Public Properties

        /// <summary>
        /// Property for BibID of the BiblioField object
        /// </summary>
        public string BibID
        {
            get { return _bibID; }
            set
            {
                _bibID = value;
            }
        }

        /// <summary>
        /// Property for Tag of the BiblioField object
        /// </summary>
        public Nullable<int> Tag
        {
            get { return _tag; }
            set
            {
                _tag = value;
            }
        }

        /// <summary>
        /// Property for SubField of the BiblioField object
        /// </summary>
        public string SubField
        {
            get { return _subField; }
            set
            {
                _subField = value;
            }
        }

        /// <summary>
        /// Property for FieldID of the BiblioField object
        /// </summary>
        public Nullable<int> FieldID
        {
            get { return _fieldID; }
            set
            {
                _fieldID = value;
            }
        }

        /// <summary>
        /// Property for FieldData of the BiblioField object
        /// </summary>
        public string FieldData
        {
            get { return _fieldData; }
            set
            {
                _fieldData = value;
            }
        }
        #endregion
        
        #region Private Methods
        
        /// <summary>
        /// Maps BiblioField to a dataset
        /// </summary>
        /// <param name="ds">The dataset to map</param>
        protected void MapTo(DataSet ds)
        {
            // The new table's name and column names must match TABLE_NAME and the "@..."
            // SourceColumn names set in Update(DbTransaction), or the update command cannot bind
            // values from this row.
            DataRow dr;

            if (ds == null)
                ds = new DataSet();

            if (ds.Tables["TABLE_NAME"] == null)
                ds.Tables.Add(TABLE_NAME);

            // These columns are added unconditionally, so this method expects a data set that does
            // not already hold these columns.
            ds.Tables[TABLE_NAME].Columns.Add("BibID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Tag", typeof(Int32));
            ds.Tables[TABLE_NAME].Columns.Add("SubField", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("FieldID", typeof(Int32));
            ds.Tables[TABLE_NAME].Columns.Add("FieldData", typeof(String));
            dr = ds.Tables[TABLE_NAME].NewRow();

            // A null property is written as DBNull.Value so the stored procedure receives a
            // database NULL for it.
            if (BibID == null) dr["BibID"] = DBNull.Value;
            else dr["BibID"] = BibID;
            if (Tag == null) dr["Tag"] = DBNull.Value;
            else dr["Tag"] = Tag;
            if (SubField == null) dr["SubField"] = DBNull.Value;
            else dr["SubField"] = SubField;
            if (FieldID == null) dr["FieldID"] = DBNull.Value;
            else dr["FieldID"] = FieldID;
            if (FieldData == null) dr["FieldData"] = DBNull.Value;
            else dr["FieldData"] = FieldData;

            // The row is added as a new row. Update(DbTransaction) relies on it being the first
            // and only row of the first table.
            ds.Tables[TABLE_NAME].Rows.Add(dr); 
        }

        /// <summary>
        /// Maps BiblioField from a DataRow
        /// </summary>
        /// <param name="dr">The DataRow to map</param>
        protected void MapFrom(DataRow dr)
        {
            // DBNull maps back to null. Any other value is converted, so a non-numeric Tag or
            // FieldID in the row throws here.
            if (dr["BibID"] == DBNull.Value) BibID = null;
            else BibID = Convert.ToString(dr["BibID"]);
            if (dr["Tag"] == DBNull.Value) Tag = null;
            else Tag = Convert.ToInt32(dr["Tag"]);
            if (dr["SubField"] == DBNull.Value) SubField = null;
            else SubField = Convert.ToString(dr["SubField"]);
            if (dr["FieldID"] == DBNull.Value) FieldID = null;
            else FieldID = Convert.ToInt32(dr["FieldID"]);
            if (dr["FieldData"] == DBNull.Value) FieldData = null;
            else FieldData = Convert.ToString(dr["FieldData"]);
        }

        /// <summary>
        /// Maps BiblioField from a DataSet
        /// </summary>
        /// <param name="ds">The DataSet to map</param>
        public static BiblioField[] MapFrom(DataSet ds)
        {
            // Every row of the TABLE_NAME table becomes one BiblioField, in row order.
            List<BiblioField> objectList = new List<BiblioField>();
            DataRow dr;
            BiblioField biblioField;

            // A null data set is an error, but a table with no rows gives an empty array rather
            // than null.
            if (ds == null)
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return objectList.ToArray(); //return empty list

            if (ds.Tables[TABLE_NAME] == null)
                throw new ApplicationException("Cannot find table [iLibrary].[BiblioField] in DataSet.");

            if(!(ds.Tables[TABLE_NAME].Rows.Count >= 1))
                throw new ApplicationException("Table [iLibrary].[BiblioField] is empty.");
            
            // dr is reused for each row, and each row gets a fresh object so no field values carry
            // over between rows.
            foreach (DataRow row in ds.Tables[TABLE_NAME].Rows)
            {
                dr = row;
                biblioField = new BiblioField();
                biblioField.MapFrom(dr);
                objectList.Add(biblioField);
            }

            return objectList.ToArray(); 
        }

        #endregion

        #region Public Methods

        /// <summary>
        /// Gets an BiblioField object.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static BiblioField Get(string bibID, int tag, string subField)
        {
            // The three arguments make up the lookup key, passed by position in the procedure's
            // parameter order.
            BiblioField biblioField = new BiblioField();
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_SELECT";

            // GetStoredProcCommand with values discovers the procedure's parameters and assigns
            // these values in order. If the procedure's parameter list is reordered, this argument
            // order must change with it.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                , bibID
                , tag
                , subField
                );

            DataSet ds = dB.ExecuteDataSet(dbCommand);

            // No matching row is reported as an exception, so callers never get back an empty
            // object. The message joins the three key parts with no separator, e.g. "B12" + "245"
            // + "a" gives "ID:B12245a".
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException("Could not get BiblioField " + 
                    "ID:" + bibID.ToString()+ tag.ToString()+ subField.ToString() + 
                    " from Database.");
            // The result table is renamed to TABLE_NAME so it lines up with the name used by the
            // DataSet mapping methods.
            ds.Tables[0].TableName = TABLE_NAME;
            // Only the first row is read. Any further rows returned for the same key are ignored.
            biblioField.MapFrom(ds.Tables[0].Rows[0]);

            return biblioField;
        }

        /// <summary>
        /// Insert "this" BiblioField into the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="fieldID">fieldID</param>
        /// <param name="fieldData">fieldData</param>
        /// <param name="transaction">DbTransaction Object</param>
        public void Insert(string bibID, Nullable<int> tag, string subField, Nullable<int> fieldID, string fieldData, DbTransaction transaction)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_INSERT";

                // The values go in by position in the insert procedure's parameter order: bibID,
                // tag, subField, fieldID, fieldData.
                DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                    , bibID
                    , tag
                    , subField
                    , fieldID
                    , fieldData
                    );
                // Any scalar the procedure returns is discarded. With a transaction, the insert
                // joins it and commit or rollback stays with the caller.
                if (transaction == null) dB.ExecuteScalar(dbCommand);
                else dB.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Insert an BiblioField into the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="fieldID">fieldID</param>
        /// <param name="fieldData">fieldData</param>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string bibID, Nullable<int> tag, string subField, Nullable<int> fieldID, string fieldData)
        {
            Insert(bibID, tag, subField, fieldID, fieldData, null);
        }

        /// <summary>
        /// Insert "this" BiblioField into the database.
        /// </summary>
        /// <param name="transaction">DbTransaction Object</param>
        public void Insert(DbTransaction transaction)
        {
            // This uses the current property values of this object, so set every key property
            // before calling.
            Insert(BibID, Tag, SubField, FieldID, FieldData, transaction);
        }

        /// <summary>
        /// Insert "this" BiblioField into the database.
        /// </summary>
        public void Insert()
        {
            Insert((DbTransaction)null);
        }
        
        /// <summary>
        /// Update an BiblioField in the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="fieldID">fieldID</param>
        /// <param name="fieldData">fieldData</param>
        /// <param name="transaction">DbTransaction object</param>
        public static void Update(string bibID, Nullable<int> tag, string subField, Nullable<int> fieldID, string fieldData, DbTransaction transaction)
        {
            Database dB =DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_UPDATE";

            // Parameters are discovered and then set by name, so the names here must match the
            // procedure's "@..." parameter names exactly.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);

            dB.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@bibID"].Value = (object)bibID ?? DBNull.Value;
            dbCommand.Parameters["@tag"].Value = (object)tag ?? DBNull.Value;
            dbCommand.Parameters["@subField"].Value = (object)subField ?? DBNull.Value;
            dbCommand.Parameters["@fieldID"].Value = (object)fieldID ?? DBNull.Value;
            dbCommand.Parameters["@fieldData"].Value = (object)fieldData ?? DBNull.Value;

                // A null transaction runs the update on its own connection. Otherwise it runs
                // inside the caller's transaction.
                if (transaction == null) dB.ExecuteNonQuery(dbCommand);
                else dB.ExecuteNonQuery(dbCommand, transaction);
        }

        /// <summary>
        /// Update an BiblioField in the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="fieldID">fieldID</param>
        /// <param name="fieldData">fieldData</param>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string bibID, Nullable<int> tag, string subField, Nullable<int> fieldID, string fieldData)
        {
            Update(bibID, tag, subField, fieldID, fieldData, null);
        }
        
        /// <summary>
        /// Updates a BiblioField object from the database.
        /// </summary>
        /// <param name="biblioField">The original BiblioField object.</param>
        public static void Update(BiblioField biblioField)
        {
            // This calls the instance update, which sends every property of the object, including
            // nulls, to the procedure.
            biblioField.Update();
        }

        /// <summary>
        /// Updates a BiblioField object from the database.
        /// </summary>
        /// <param name="biblioField">The original BiblioField object.</param>
        /// <param name="transaction">DbTransaction object</param>
        public static void Update(BiblioField biblioField, DbTransaction transaction)
        {
            biblioField.Update(transaction);
        }

        /// <summary>
        /// Updates "this" BiblioField in the database.
        /// </summary>
        /// <param name="transaction">DbTransaction object</param>
        public void Update(DbTransaction transaction)
         {
            Database dB =DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_UPDATE";


            // Parameters are bound by SourceColumn rather than Value, so each value is taken from
            // the matching column of the row built by MapTo.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand);

            dB.DiscoverParameters(dbCommand);

            dbCommand.Parameters["@bibID"].SourceColumn = "BibID";
            dbCommand.Parameters["@tag"].SourceColumn = "Tag";
            dbCommand.Parameters["@subField"].SourceColumn = "SubField";
            dbCommand.Parameters["@fieldID"].SourceColumn = "FieldID";
            dbCommand.Parameters["@fieldData"].SourceColumn = "FieldData";


            // The object is turned into a one-row data set so the data access block's
            // UpdateDataSet can push it through the update command.
            DataSet ds = new DataSet();
            this.MapTo(ds);
            // AcceptChanges turns the added row into an unchanged one. SetModified is only allowed
            // on an unchanged row. The adapter then sees a modified row and runs the update
            // command instead of an insert command, which is null here.
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            // Only the update command is supplied. The insert and delete commands are null, so no
            // other row state may reach the adapter.
            if (transaction == null) dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else dB.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);

        }

        /// <summary>
        /// Updates "this" BiblioField in the database.
        /// </summary>
        public void Update()
        {
            this.Update((DbTransaction)null);
        }

        /// <summary>
        /// Delete an BiblioField from the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="transaction">DbTransaction object</param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string bibID, Nullable<int> tag, string subField, DbTransaction transaction)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_DELETE";

            // The key values are passed by position: bibID, tag, subField.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
                , bibID
                , tag
                , subField
                );
            if (transaction != null)
            {
                dB.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dB.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Delete an BiblioField from the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string bibID, Nullable<int> tag, string subField)
        {
            Delete(bibID, tag, subField, null);
        }

        /// <summary>
        /// Delete "this" BiblioField from the database.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            // This uses this object's key properties, so FieldID and FieldData have no effect on
            // which row is deleted.
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_DELETE";

            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand 
                , BibID
                , Tag
                , SubField
                );
            if (transaction != null)
            {
                dB.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                dB.ExecuteNonQuery(dbCommand);
            }
        }

        /// <summary>
        /// Delete "this" BiblioField from the database.
        /// </summary>
        public void Delete()
        {
            this.Delete((DbTransaction)null);
       }
        
        /// <summary>
        /// Search for BiblioField from the database.
        /// </summary>
        /// <param name="bibID">bibID</param>
        /// <param name="tag">tag</param>
        /// <param name="subField">subField</param>
        /// <param name="fieldID">fieldID</param>
        /// <param name="fieldData">fieldData</param>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static BiblioField[] Search(string bibID, Nullable<int> tag, string subField, Nullable<int> fieldID, string fieldData)
        {
            Database dB = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[iLibrary].BiblioField_SEARCH";

            // All five filters are passed by position. How a null filter is treated is decided by
            // the search procedure.
            DbCommand dbCommand = dB.GetStoredProcCommand(sqlCommand
            , bibID
            , tag
            , subField
            , fieldID
            , fieldData
            );

            DataSet ds = dB.ExecuteDataSet(dbCommand);
            // The result table is renamed so MapFrom(DataSet) can find it by TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        /// <summary>
        /// Search for BiblioField from the database.
        /// </summary>
        /// <param name="searchObject">The search object.</param>
        public static BiblioField[] Search(BiblioField searchObject)
        {
            // Every property of searchObject is used as a filter, including null ones.
            return Search(searchObject.BibID, searchObject.Tag, searchObject.SubField, searchObject.FieldID, searchObject.FieldData);
        }
       /// <summary>
        /// Search for BiblioField from the database.
       /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static BiblioField[] Search()
        {
            // Passes null for every filter. This is the default select method for data-bound
            // controls.
            return Search(null, null, null, null, null);
        }
        #endregion

        /// <summary>
        /// The name of the table
        /// </summary>
        private static readonly string TABLE_NAME = "[iLibrary].[BiblioField]";
    }
}
