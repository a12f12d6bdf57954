/*
 * Maps rows of the ParentChildren table (a school ID, parent user ID, student ID and optional
 * assigned date) to objects and back, calling stored procedures through the Enterprise Library
 * Database class. Get and Search run a select procedure, rename the first result table to
 * TABLE_NAME and map its rows through MapFrom. Insert, Delete and the static Update pass values
 * straight to a procedure. The instance Update instead builds a one-row DataSet with MapTo and
 * lets UpdateDataSet send it through parameters bound to its columns. Each overload without a
 * transaction passes null, which runs the command outside any transaction.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    [DataObject]
    [Serializable]
    public class ParentChildren 
    {   
         /// <summary>
         /// Name given to the table MapTo builds and to the result tables of Get and Search, so
         /// that MapFrom(DataSet) and UpdateDataSet can find the table by this name.
         /// </summary>
         private static readonly string TABLE_NAME = "[velveria].[ParentChildren]";

        #region Class Attributes 
        private string _schoolID;
		public string SchoolID
		{
			set{ _schoolID=value;}
			get{return _schoolID;}
		}
		private string _parentUserID;
		public string ParentUserID
		{
			set{ _parentUserID=value;}
			get{return _parentUserID;}
		}
		private string _studentID;
		public string StudentID
		{
			set{ _studentID=value;}
			get{return _studentID;}
		}
		/// <summary>
		/// Nullable so that a database NULL maps to null here, and null is written back as DBNull.
		/// </summary>
		private DateTime? _assignedDate;
		public DateTime? AssignedDate
		{
			set{ _assignedDate=value;}
			get{return _assignedDate;}
		}
		#endregion

		#region Database Mapping Methods
        /// <summary>
        /// Maps the current values to a new row in the passed DataSet.
        /// </summary>
        /// <param name="ds">The DataSet that receives the row.</param>
        protected void MapTo(DataSet ds) 
        {           
            // A replacement DataSet created here exists only inside this call, because ds is not
            // passed by reference.
            if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
            // The columns are added on every call, so the DataSet must not already hold columns
            // with these names, or Add throws DuplicateNameException; Update always passes a fresh
            // DataSet.
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("ParentUserID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
            ds.Tables[TABLE_NAME].Columns.Add("AssignedDate", typeof(DateTime));
            
            DataRow dr = ds.Tables[TABLE_NAME].NewRow();
            // Each null property is written as DBNull.Value so the column holds a database NULL.
            if (SchoolID == null) dr["SchoolID"] = DBNull.Value; else dr["SchoolID"] = SchoolID;
            if (ParentUserID == null) dr["ParentUserID"] = DBNull.Value; else dr["ParentUserID"] = ParentUserID;
            if (StudentID == null) dr["StudentID"] = DBNull.Value; else dr["StudentID"] = StudentID;
            if (AssignedDate == null) dr["AssignedDate"] = DBNull.Value; else dr["AssignedDate"] = AssignedDate;
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }

        /// <summary>
        /// Reads the four columns by name, turning DBNull into null and converting other values
        /// with Convert; the row must contain all four columns, or the indexer throws.
        /// </summary>
        protected void MapFrom(DataRow dr) 
        {
            SchoolID = (dr["SchoolID"] == DBNull.Value) ? SchoolID = null : Convert.ToString(dr["SchoolID"]);
			ParentUserID = (dr["ParentUserID"] == DBNull.Value) ? ParentUserID = null : Convert.ToString(dr["ParentUserID"]);
			StudentID = (dr["StudentID"] == DBNull.Value) ? StudentID = null : Convert.ToString(dr["StudentID"]);
			AssignedDate = (dr["AssignedDate"] == DBNull.Value) ? AssignedDate = null : Convert.ToDateTime(dr["AssignedDate"]);
        }
        

        /// <summary>
        /// Returns one object per row of the TABLE_NAME table, in row order, and an empty array
        /// when that table has no rows. A null DataSet throws ApplicationException.
        /// </summary>
        public static ParentChildren[] MapFrom(DataSet ds) 
        {
            List<ParentChildren> Items = new List<ParentChildren>();

            if (ds == null) 
                throw new ApplicationException("Cannot map to dataset null.");

            if (ds.Tables[TABLE_NAME].Rows.Count == 0)
                return Items.ToArray();
                
            if (ds.Tables[TABLE_NAME] == null) 
                throw new ApplicationException("Cannot find table [velveria].[ParentChildren] in DataSet.");
                
            if (ds.Tables[TABLE_NAME].Rows.Count < 1) 
                throw new ApplicationException("Table [velveria].[ParentChildren] is empty.");    

            // Each row fills a new instance through the instance MapFrom(DataRow).
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows) 
            {
                ParentChildren obj = new ParentChildren();
                obj.MapFrom(dr);
                Items.Add(obj);    
            }
            return Items.ToArray();    
        }
         #endregion

        #region Integrated Select, Insert, Update and Delete Methods
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ParentChildren Get(string schoolID, string parentUserID, string studentID)
        {
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ParentChildren_SELECT";
            // The values are assigned to the procedure's discovered parameters by position, so the
            // argument order must match the parameter order the procedure declares.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, parentUserID, studentID );
            ds = database.ExecuteDataSet(dbCommand);
            // Only the first row returned is mapped; an empty result throws ApplicationException.
            if (ds == null || ds.Tables[0].Rows.Count == 0)
                throw new ApplicationException ("Could not get ParentChildren ID:" + schoolID.ToString() + parentUserID.ToString() + studentID.ToString() + " from Database.");
            
            // Renamed to match the table name the rest of the class uses.
            ds.Tables[0].TableName = TABLE_NAME;
            ParentChildren c = new ParentChildren();
            c.MapFrom(ds.Tables[0].Rows[0]);

            return c;
        }

        /// <summary>
        /// Inserts a new row in the [velveria].[ParentChildren] table. 
        /// </summary>
        public void Insert(string schoolID, string parentUserID, string studentID, DateTime? assignedDate, DbTransaction transaction)
        {
            // Values are bound by position, as in Get. The scalar returned by ExecuteScalar is not
            // used.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ParentChildren_INSERT";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, parentUserID, studentID, assignedDate);

            // Execute the query taking note of transaction state.
            if (transaction == null)
            {
                database.ExecuteScalar(dbCommand);
            }
            else
            {
                database.ExecuteScalar(dbCommand, transaction);
            }    
        }
        
        /// <summary>
        /// Default insert method for designer-bound data sources; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string schoolID, string parentUserID, string studentID, DateTime? assignedDate)    
        {
            Insert(schoolID, parentUserID, studentID, assignedDate, null);
        }

        /// <summary>
        /// Inserts the object's current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
            Insert(SchoolID, ParentUserID, StudentID, AssignedDate, transaction);
        }

        public void Insert()
        {
            Insert(null);
        }
        
        /// <summary>
        /// Update using the passed values.
        /// </summary>
        public static void Update(string schoolID, string parentUserID, string studentID, DateTime? assignedDate, DbTransaction transaction)
        {
            // Parameters are discovered from the procedure itself and set by name, so the
            // procedure must declare @schoolID, @parentUserID, @studentID and @assignedDate.
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ParentChildren_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // The cast to object lets ?? fall back to DBNull.Value; for example, a null schoolID
            // sends a database NULL.
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
            dbCommand.Parameters["@parentUserID"].Value = (object)parentUserID ?? DBNull.Value;
            dbCommand.Parameters["@studentID"].Value = (object)studentID ?? DBNull.Value;
            dbCommand.Parameters["@assignedDate"].Value = (object)assignedDate ?? DBNull.Value;
                        
            // Execute the query taking note of transaction state.
            if (transaction == null)
            {
                database.ExecuteNonQuery(dbCommand);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string schoolID, string parentUserID, string studentID, DateTime? assignedDate)
        {
            Update(schoolID, parentUserID, studentID, assignedDate, null);
        }
        
        /// <summary>
        /// Delegates to the instance Update with no transaction.
        /// </summary>
        public static void Update(ParentChildren parentChildren)
        {
            parentChildren.Update();    
        }

        /// <summary>
        /// Delegates to the instance Update on the given transaction.
        /// </summary>
        public static void Update(ParentChildren parentChildren, DbTransaction transaction)
        {
            parentChildren.Update(transaction);    
        }

        /// <summary>
        /// Sends the object's properties through UpdateDataSet instead of setting parameter values
        /// directly.
        /// </summary>
        public void Update(DbTransaction transaction)
        {
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ParentChildren_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
            database.DiscoverParameters(dbCommand);

            // SourceColumn makes each parameter take its value from the matching column of the row
            // that MapTo builds.
            dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
            dbCommand.Parameters["@parentUserID"].SourceColumn = "ParentUserID";
            dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
            dbCommand.Parameters["@assignedDate"].SourceColumn = "AssignedDate";
            
            // Update the database mapped data.
            ds = new DataSet();
            // MapTo adds the row as Added. AcceptChanges then marks it Unchanged, and SetModified
            // marks it Modified. As a result UpdateDataSet runs only the update command for it; an
            // Added row would need the insert command, which is passed as null.
            MapTo(ds);    
            ds.AcceptChanges();
            ds.Tables[0].Rows[0].SetModified();
            
            // Execute the query taking note of transaction state.
            if (transaction == null)
            {
                // The insert and delete commands are null, so only the update command is supplied.
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            }
            else
            {
                // The transaction overload runs the update on the caller's transaction.
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
            }    
        }

        public void Update()
        {
            Update((DbTransaction)null);
        }


        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string schoolID, string parentUserID, string studentID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();                //get database object from configuration file
            string sqlCommand = "[velveria].ParentChildren_DELETE";
            // The three IDs identify the row to delete and are bound by position.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, parentUserID, studentID);

            // Execute the query taking note of transaction state.
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);    
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);                //use ExecuteNonQuery since we are not returning any recordset
            }
        }

        /// <summary>
        /// Default delete method for designer-bound data sources; it runs without a transaction.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string schoolID, string parentUserID, string studentID)
        {
            Delete(schoolID, parentUserID, studentID, null);
        }


        /// <summary>
        /// Deletes the row keyed by the object's current three ID properties.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();                        //get database object from configuration file
            string sqlCommand = "[velveria].ParentChildren_DELETE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, SchoolID, ParentUserID, StudentID);

            // Execute the query taking note of transaction state.
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);    
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);                //use ExecuteNonQuery since we are not returning any recordset
            }
        }

        /// <summary>
        /// Runs the delete outside any transaction.
        /// </summary>
        public void Delete()
        {
            Delete(null);   
        }


        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ParentChildren[] Search(string schoolID, string parentUserID, string studentID, DateTime? assignedDate)
        {
            DataSet ds = null;
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[velveria].ParentChildren_SEARCH";
            // Null arguments are passed through to the procedure as they are; how it treats them
            // depends on the procedure.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, schoolID, parentUserID, studentID, assignedDate);
            ds = database.ExecuteDataSet(dbCommand);
            
            // The first result table is renamed so that MapFrom(DataSet) finds it under
            // TABLE_NAME.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }

        /// <summary>
        /// Uses the properties of searchObject as the four search arguments.
        /// </summary>
        public static ParentChildren[] Search(ParentChildren searchObject)
        {
            return Search(searchObject.SchoolID, searchObject.ParentUserID, searchObject.StudentID, searchObject.AssignedDate);  
        }
     
        /// <summary>
        /// Default select method for designer-bound data sources; it passes null for every
        /// argument.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ParentChildren[] Search()
        {
            return Search(null, null, null, null);   
        }
        #endregion
    }
}
