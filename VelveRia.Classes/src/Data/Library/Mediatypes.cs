/*
 * Holds one row of the [iLibrary].[MediaTypes] table as an object with a media ID, a description
 * and a nullable default flag, and reads and writes it through stored procedures run by the
 * Enterprise Library Database class. Get and Search call a SELECT or SEARCH procedure, rename the
 * result table to TABLE_NAME and turn each DataRow into an object with MapFrom. Insert and Delete
 * hand values straight to their procedures. The instance Update builds a one-row DataSet with
 * MapTo and sends it through UpdateDataSet. Each write accepts an optional DbTransaction, and null
 * runs it on its own.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
    #region "Class MediaTypes "
    [Serializable]
    [System.ComponentModel.DataObject]
    public class MediaTypes
    {
        #region "Class Variables"
        /// <summary>
        /// Bracketed schema-qualified name used as the DataTable name in MapTo and MapFrom and as
        /// the table name passed to UpdateDataSet; all of these must match.
        /// </summary>
        private static readonly string TABLE_NAME = "" + '[' + "iLibrary" + ']' + "." + '[' + "MediaTypes" + ']' + "";
        string _mediaID;
        string _description;
        /// <summary>
        /// Nullable so that a NULL Default_flg in the database is kept as null rather than read as
        /// false.
        /// </summary>
        bool? _defaultFlg;

        #endregion "Class Variables"

        #region "Public Properties"
	
        public string MediaID
        {
		    get
            {
			    return _mediaID;
		    }
		    set
            {
			    _mediaID = value;
		    }
	    }
        public string Description
        {
		    get
            {
			    return _description;
		    }
		    set
            {
			    _description = value;
		    }
	    }
        public bool? DefaultFlg
        {
		    get
            {
			    return _defaultFlg;
		    }
		    set
            {
			    _defaultFlg = value;
		    }
	    }	
        #endregion "Public Properties"

        #region "Protected Methods"

        /// <summary>
        /// Adds columns MediaID, Description and Default_flg to the TABLE_NAME table and appends a
        /// single row with this object's values, writing DBNull where a field is null. These column
        /// names must match the SourceColumn values in Update(DbTransaction), from which the
        /// adapter takes parameter values. Update hands in a fresh DataSet every time, so the
        /// columns land in an empty table.
        /// </summary>
        protected void MapTo(DataSet ds) 
        {
            DataRow dr;
            if (null == ds) ds = new DataSet();
            if (null == ds.Tables["TABLE_NAME"]) ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("MediaID", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Default_flg", typeof(Boolean));
            dr = ds.Tables[TABLE_NAME].NewRow();
            if (null == this.MediaID) dr["MediaID"] = System.DBNull.Value;
            else dr["MediaID"] = this.MediaID; 

            if (null == this.Description) dr["Description"] = System.DBNull.Value;
            else dr["Description"] = this.Description; 

            if (!DefaultFlg.HasValue) dr["Default_flg"] = System.DBNull.Value;
            else dr["Default_flg"] = this.DefaultFlg; 
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Fills this object from one result row: DBNull becomes null, and other values pass
        /// through Convert, so a Default_flg of 1 or "True" both become true. All three column
        /// names must be present in the row or the indexer throws.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if(dr["MediaID"]==System.DBNull.Value)
            {
                 this.MediaID = null; 
            }
            else
            {
                this.MediaID = Convert.ToString(dr["MediaID"]);
            }        
            if(dr["Description"]==System.DBNull.Value)
            {
                 this.Description = null; 
            }
            else
            {
                this.Description = Convert.ToString(dr["Description"]);
            }        
            if(dr["Default_flg"]==System.DBNull.Value)
            {
                this.DefaultFlg = null ;
            }
            else
            {
                this.DefaultFlg = (bool?) Convert.ToBoolean(dr["Default_flg"]);
            }        
        }
		
        /// <summary>
        /// Creates one MediaTypes per row of the TABLE_NAME table, keeping row order, so a five-row
        /// table yields five objects. The result table has to be renamed to TABLE_NAME beforehand,
        /// as Search does. A null DataSet throws ApplicationException, while an empty table gives
        /// an empty array rather than null.
        /// </summary>
        public static MediaTypes[] MapFrom(DataSet ds)
        {
            List<MediaTypes> list = new List<MediaTypes>();
            if (null == ds) throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
            if (null == ds.Tables[TABLE_NAME]) throw new System.ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
            if(ds.Tables[TABLE_NAME].Rows.Count < 1 ) throw new System.ApplicationException("Table " + TABLE_NAME + " is empty.");
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                MediaTypes m = new MediaTypes();
                m.MapFrom(dr);
                list.Add(m);
            } 
            return list.ToArray();
        }
		

        #endregion "Protected Methods"

        #region "Public Methods"
#region "Select existing item from database"

        /// <summary>
        /// Runs MediaTypes_SELECT for the media ID and maps only the first row returned; when no
        /// row comes back it throws ApplicationException with the ID in the message.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static MediaTypes Get(string mediaID)
        {
            DataSet ds ;
            MediaTypes obj = new MediaTypes();
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_SELECT" + "";
            // The values are assigned to the procedure's discovered parameters in order, so their
            // order must match the procedure's parameter list.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, mediaID);
            ds = db.ExecuteDataSet(dbCommand);
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw (new System.ApplicationException("Could not get MediaTypes ID:" + mediaID.ToString() + " from Database."));
            ds.Tables[0].TableName = TABLE_NAME;
            obj.MapFrom(ds.Tables[0].Rows[0]);
            return obj ;
        }
#endregion "Select existing item from database"
#region "Insert current item to database"
        /// <summary>
        /// Passes the arguments, not this object's fields, to MediaTypes_INSERT and ignores the
        /// scalar it returns. Given a transaction, the command joins that transaction's connection
        /// and shares its commit or rollback.
        /// </summary>
        public void Insert(string mediaID, string description, bool? defaultFlg, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_INSERT" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, mediaID, description, defaultFlg);
		
            if (transaction == null) db.ExecuteScalar(dbCommand);
            else db.ExecuteScalar(dbCommand, transaction);						

        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string mediaID, string description, bool? defaultFlg)
        {
            Insert(mediaID, description, defaultFlg, null);
        }
        public void Insert(DbTransaction transaction)
        {
            Insert(this.MediaID, this.Description, this.DefaultFlg , transaction);
        }
        public void Insert()
        {
            Insert(null);
        }
#endregion "Insert current item to database"
#region "Update current item to database"
        /// <summary>
        /// Sets parameters by name instead of by position. DiscoverParameters loads the procedure's
        /// parameters from the database, then each value is assigned, with null turned into DBNull
        /// so the procedure gets NULL. A name the procedure lacks makes the indexer throw.
        /// </summary>
        public static void Update(string mediaID, string description, bool? defaultFlg, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_UPDATE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@mediaID"].Value = (object)mediaID ?? System.DBNull.Value; 
            dbCommand.Parameters["@description"].Value = (object)description ?? System.DBNull.Value; 
            dbCommand.Parameters["@defaultFlg"].Value = (object)defaultFlg ?? System.DBNull.Value; 
		
            if (transaction == null) db.ExecuteNonQuery(dbCommand);
            else db.ExecuteNonQuery(dbCommand, transaction);						
		
        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string mediaID, string description, bool? defaultFlg)
        {
            Update(mediaID, description, defaultFlg, null);
        }
        public static void Update(MediaTypes mediaTypes)
        {
            mediaTypes.Update();
        }
        public static void Update(MediaTypes mediaTypes, DbTransaction transaction)
        {
            mediaTypes.Update(transaction);
        }

        /// <summary>
        /// Saves this object via a data adapter: each parameter's SourceColumn names a column built
        /// by MapTo, and only the update command is given, with null insert and delete commands.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet originalDS ;
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_UPDATE" + "";
            DbCommand updateCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(updateCommand);
            updateCommand.Parameters["@mediaID"].SourceColumn = "MediaID";
            updateCommand.Parameters["@description"].SourceColumn = "Description";
            updateCommand.Parameters["@defaultFlg"].SourceColumn = "Default_flg";
		
            originalDS = new DataSet(); 
            this.MapTo(originalDS);
            // The row from MapTo is in the Added state and would be routed to the null insert
            // command. AcceptChanges turns it Unchanged, which SetModified requires before it can
            // mark the row Modified for the update command.
            originalDS.AcceptChanges();
            originalDS.Tables[0].Rows[0].SetModified();
            if (transaction == null) db.UpdateDataSet(originalDS , TABLE_NAME, null, updateCommand, null, UpdateBehavior.Standard);
            else db.UpdateDataSet(originalDS , TABLE_NAME, null, updateCommand, null, transaction);						
        }
        public void Update()
        {
            this.Update(null);
        }			
#endregion "Update current item to database"
#region "Delete current item to database"
        /// <summary>
        /// Runs MediaTypes_DELETE for the given media ID, inside the transaction if one is passed.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string mediaID, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_DELETE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, mediaID);
            if (transaction != null)
            {
                db.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                db.ExecuteNonQuery(dbCommand);
            }	
        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
        public static void Delete(string mediaID)
        {
            MediaTypes.Delete(mediaID, null);
        }
		
        /// <summary>
        /// Same as the static Delete but keyed by this.MediaID; the description and flag are not
        /// sent.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_DELETE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.MediaID);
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
            this.Delete(null);
        }
#endregion "Delete current item to database"
		
#region "Search item match with condition"
        /// <summary>
        /// Hands the three filters by position to MediaTypes_SEARCH, then renames the first result
        /// table to TABLE_NAME so that MapFrom(DataSet) can find it. When nothing matches, the
        /// result is an empty array.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static MediaTypes[] Search(
		            string mediaID, 
            string description, 
            bool? defaultFlg)
        {
            DataSet ds ;
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "MediaTypes_SEARCH" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, mediaID, description, defaultFlg);
            ds = db.ExecuteDataSet(dbCommand);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        public static MediaTypes[] Search(MediaTypes searchObject)
        {
            return MediaTypes.Search(searchObject.MediaID, searchObject.Description, searchObject.DefaultFlg);
        }
        /// <summary>
        /// Sends null for all three filters; this overload is flagged as the default select method
        /// for data-bound controls.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static MediaTypes[] Search(
		    )
        {
            return MediaTypes.Search(null, null, null);
        }
#endregion "Search item match with condition"
#endregion "Public Methods"

    }
	#endregion "Class MediaTypes"
}
