/*
 * Holds one row of the [iLibrary].[BiblioStatus] table as an object with a code, a description and
 * a nullable default flag, and moves it to and from the database through stored procedures run by
 * the Enterprise Library Database class. Reads call a SELECT or SEARCH procedure, rename the
 * result table to TABLE_NAME and map each DataRow into a new object through MapFrom. Inserts and
 * deletes pass values straight to their procedures. The instance Update instead copies the object
 * into a one-row DataSet with MapTo and pushes it through UpdateDataSet. Every write takes an
 * optional DbTransaction, and null runs it without one.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
    #region "Class BiblioStatus "
    [Serializable]
    [System.ComponentModel.DataObject]
    public class BiblioStatus
    {
        #region "Class Variables"
        /// <summary>
        /// Bracketed schema-qualified name that serves as the DataTable name in MapTo and MapFrom
        /// and as the table name given to UpdateDataSet, so these uses must agree.
        /// </summary>
        private static readonly string TABLE_NAME = "" + '[' + "iLibrary" + ']' + "." + '[' + "BiblioStatus" + ']' + "";
        string _code;
        string _description;
        /// <summary>
        /// Nullable so that a database NULL in Default_flg survives the round trip instead of
        /// becoming false.
        /// </summary>
        bool? _defaultFlg;

        #endregion "Class Variables"

        #region "Public Properties"
	
        public string Code
        {
		    get
            {
			    return _code;
		    }
		    set
            {
			    _code = value;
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
        /// Adds columns Code, Description and Default_flg to the TABLE_NAME table and appends one
        /// row of this object's values, with DBNull for null fields. The column names must equal
        /// the SourceColumn values set in Update(DbTransaction), because the adapter reads
        /// parameter values from them. Update passes a new DataSet each time, so the columns are
        /// added to an empty table.
        /// </summary>
        protected void MapTo(DataSet ds) 
        {
            DataRow dr;
            if (null == ds) ds = new DataSet();
            if (null == ds.Tables["TABLE_NAME"]) ds.Tables.Add(TABLE_NAME);
            ds.Tables[TABLE_NAME].Columns.Add("Code", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(String));
            ds.Tables[TABLE_NAME].Columns.Add("Default_flg", typeof(Boolean));
            dr = ds.Tables[TABLE_NAME].NewRow();
            if (null == this.Code) dr["Code"] = System.DBNull.Value;
            else dr["Code"] = this.Code; 

            if (null == this.Description) dr["Description"] = System.DBNull.Value;
            else dr["Description"] = this.Description; 

            if (!DefaultFlg.HasValue) dr["Default_flg"] = System.DBNull.Value;
            else dr["Default_flg"] = this.DefaultFlg; 
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Copies one result row into this object: a DBNull column becomes null, and other values
        /// go through Convert, so a Default_flg of 1 or "True" both give true. The row must contain
        /// all three column names or the indexer throws.
        /// </summary>
        protected void MapFrom(DataRow dr)
        {
            if(dr["Code"]==System.DBNull.Value)
            {
                 this.Code = null; 
            }
            else
            {
                this.Code = Convert.ToString(dr["Code"]);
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
        /// Builds one BiblioStatus per row of the TABLE_NAME table, in row order, so a table of
        /// three rows gives an array of three. Callers must first rename the result table to
        /// TABLE_NAME, as Search does. A null DataSet throws ApplicationException, and an empty
        /// table returns an empty array, not null.
        /// </summary>
        public static BiblioStatus[] MapFrom(DataSet ds)
        {
            List<BiblioStatus> list = new List<BiblioStatus>();
            if (null == ds) throw new System.ApplicationException("Cannot map to dataset null.");
            if (ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();
            if (null == ds.Tables[TABLE_NAME]) throw new System.ApplicationException("Cannot find table " + TABLE_NAME + " in DataSet.");
            if(ds.Tables[TABLE_NAME].Rows.Count < 1 ) throw new System.ApplicationException("Table " + TABLE_NAME + " is empty.");
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                BiblioStatus m = new BiblioStatus();
                m.MapFrom(dr);
                list.Add(m);
            } 
            return list.ToArray();
        }

        #endregion "Protected Methods"

        #region "Public Methods"
#region "Select existing item from database"

        /// <summary>
        /// Runs BiblioStatus_SELECT with the code and maps just the first returned row; zero rows
        /// throws ApplicationException naming the code.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static BiblioStatus Get(string code)
        {
            DataSet ds ;
            BiblioStatus obj = new BiblioStatus();
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_SELECT" + "";
            // Enterprise Library fills the procedure's parameters from these values by position,
            // so they must follow the procedure's parameter order.
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, code);
            ds = db.ExecuteDataSet(dbCommand);
            if (ds == null || ds.Tables[0].Rows.Count == 0) throw (new System.ApplicationException("Could not get BiblioStatus ID:" + code.ToString() + " from Database."));
            ds.Tables[0].TableName = TABLE_NAME;
            obj.MapFrom(ds.Tables[0].Rows[0]);
            return obj ;
        }
#endregion "Select existing item from database"
#region "Insert current item to database"
        /// <summary>
        /// Sends the given values, not this object's fields, to BiblioStatus_INSERT and discards
        /// the returned scalar. With a transaction the command runs on that transaction's
        /// connection and commits or rolls back with it.
        /// </summary>
        public void Insert(string code, string description, bool? defaultFlg, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_INSERT" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, code, description, defaultFlg);
		
            if (transaction == null) db.ExecuteScalar(dbCommand);
            else db.ExecuteScalar(dbCommand, transaction);						

        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
        public void Insert(string code, string description, bool? defaultFlg)
        {
            Insert(code, description, defaultFlg, null);
        }
        public void Insert(DbTransaction transaction)
        {
            Insert(this.Code, this.Description, this.DefaultFlg , transaction);
        }
        public void Insert()
        {
            Insert(null);
        }
#endregion "Insert current item to database"
#region "Update current item to database"
        /// <summary>
        /// Unlike the instance Update, this sets parameters by name. DiscoverParameters reads the
        /// procedure's parameter list from the database, and then each value is assigned, with null
        /// mapped to DBNull so the procedure receives NULL. A name missing from the procedure makes
        /// the lookup throw.
        /// </summary>
        public static void Update(string code, string description, bool? defaultFlg, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_UPDATE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(dbCommand);
            dbCommand.Parameters["@code"].Value = (object)code ?? System.DBNull.Value; 
            dbCommand.Parameters["@description"].Value = (object)description ?? System.DBNull.Value; 
            dbCommand.Parameters["@defaultFlg"].Value = (object)defaultFlg ?? System.DBNull.Value; 
		
            if (transaction == null) db.ExecuteNonQuery(dbCommand);
            else db.ExecuteNonQuery(dbCommand, transaction);						
		
        }
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
        public static void Update(string code, string description, bool? defaultFlg)
        {
            Update(code, description, defaultFlg, null);
        }
        public static void Update(BiblioStatus biblioStatus)
        {
            biblioStatus.Update();
        }
        public static void Update(BiblioStatus biblioStatus, DbTransaction transaction)
        {
            biblioStatus.Update(transaction);
        }
        /// <summary>
        /// Writes this object through a data adapter rather than direct values: each parameter's
        /// SourceColumn points at a column MapTo creates, and just an update command is supplied,
        /// with null insert and delete commands.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet originalDS ;
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_UPDATE" + "";
            DbCommand updateCommand = db.GetStoredProcCommand(sqlCommand);
            db.DiscoverParameters(updateCommand);
            updateCommand.Parameters["@code"].SourceColumn = "Code";
            updateCommand.Parameters["@description"].SourceColumn = "Description";
            updateCommand.Parameters["@defaultFlg"].SourceColumn = "Default_flg";
		
            originalDS = new DataSet(); 
            this.MapTo(originalDS);
            // MapTo leaves the row Added, which the adapter would send to the null insert command.
            // AcceptChanges makes it Unchanged so that SetModified can mark it Modified, since
            // SetModified throws on a row that is not Unchanged.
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
        /// Runs BiblioStatus_DELETE for the given code, on the transaction when one is given.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
        public static void Delete(string code, DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_DELETE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, code);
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
        public static void Delete(string code)
        {
            BiblioStatus.Delete(code, null);
        }
		
        /// <summary>
        /// Works like the static Delete but takes the key from this.Code, so the other fields play
        /// no part.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_DELETE" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, this.Code);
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
        /// Passes the three filters by position to BiblioStatus_SEARCH and renames the first result
        /// table to TABLE_NAME, the name MapFrom(DataSet) looks up. No matching rows yields an
        /// empty array.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
        public static BiblioStatus[] Search(
		            string code, 
            string description, 
            bool? defaultFlg)
        {
            DataSet ds ;
            Database db = DatabaseFactory.CreateDatabase();
            string sqlCommand = "" + '[' + "iLibrary" + ']' + "." + "BiblioStatus_SEARCH" + "";
            DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, code, description, defaultFlg);
            ds = db.ExecuteDataSet(dbCommand);
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        public static BiblioStatus[] Search(BiblioStatus searchObject)
        {
            return BiblioStatus.Search(searchObject.Code, searchObject.Description, searchObject.DefaultFlg);
        }
        /// <summary>
        /// Passes null for every filter; this overload is marked as the default select method for
        /// data-bound controls.
        /// </summary>
        [System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
        public static BiblioStatus[] Search(
		    )
        {
            return BiblioStatus.Search(null, null, null);
        }
#endregion "Search item match with condition"
#endregion "Public Methods"

    }
	#endregion "Class BiblioStatus"
}
