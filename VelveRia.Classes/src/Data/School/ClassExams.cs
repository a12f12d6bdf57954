using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Class that encapsulate all data logic necessary to add/query/delete
    /// objects of type "ClassExams" to/from a database.
    /// </summary>
    [Serializable]
    [DataObject]
    public class ClassExams
    {
        #region Members

        /// <summary>
        /// All values are held as strings. Null stands for a missing value and is written to a
        /// DataRow as DBNull.
        /// </summary>
        private string _examID;
        private string _classID;
        private string _examTypeID;
        private string _examName;
        private string _yearID;
        private string _schoolID;

        /// <summary>
        /// This is the DataTable name used inside DataSets, not SQL. MapTo, MapFrom(DataSet) and
        /// UpdateDataSet all find the table by it.
        /// </summary>
        private static readonly string TABLE_NAME = "[velveria].[ClassExams]";

        #endregion

        #region Properties

        /// <summary>
        /// Property for ExamID 
        /// </summary>
        public string ExamID
        {
            get { return this._examID; }
            set { this._examID = value; }
        }

        /// <summary>
        /// Property for ClassID 
        /// </summary>
        public string ClassID
        {
            get { return this._classID; }
            set { this._classID = value; }
        }

        /// <summary>
        /// Property for ExamTypeID 
        /// </summary>
        public string ExamTypeID
        {
            get { return this._examTypeID; }
            set { this._examTypeID = value; }
        }

        /// <summary>
        /// Property for ExamName 
        /// </summary>
        public string ExamName
        {
            get { return this._examName; }
            set { this._examName = value; }
        }

        /// <summary>
        /// Property for YearID 
        /// </summary>
        public string YearID
        {
            get { return this._yearID; }
            set { this._yearID = value; }
        }

        /// <summary>
        /// Property for SchoolID 
        /// </summary>
        public string SchoolID
        {
            get { return this._schoolID; }
            set { this._schoolID = value; }
        }

        #endregion

        #region Data mapping methods


        /// <summary>
        /// Method to map the property values of a "ClassExams" object to a specified DataSet.
        /// </summary>
        /// <param name="ds">DataSet to map to.</param>
        protected void MapTo(DataSet ds)
        {
            DataRow dr;

            if(ds == null)
            {
                ds = new DataSet();
                
            }
            if(ds.Tables["TABLE_NAME"] == null)
            {
             
                ds.Tables.Add(TABLE_NAME);
            }            
            // The columns are added on every call. A DataSet whose table already has these column
            // names makes Columns.Add throw DuplicateNameException.
            ds.Tables[TABLE_NAME].Columns.Add("Exam_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Class_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("ExamType_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Exam_Name", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("Year_ID", typeof(System.String));
            ds.Tables[TABLE_NAME].Columns.Add("School_ID", typeof(System.String));
            dr = ds.Tables[TABLE_NAME].NewRow();
            // A null property becomes DBNull, so the stored procedure receives a database null
            // rather than an empty string.
            if(this.ExamID != null)
                dr["Exam_ID"] = this.ExamID;
            else
                dr["Exam_ID"] = System.DBNull.Value;
            if(this.ClassID != null)
                dr["Class_ID"] = this.ClassID;
            else
                dr["Class_ID"] = System.DBNull.Value;
            if(this.ExamTypeID != null)
                dr["ExamType_ID"] = this.ExamTypeID;
            else
                dr["ExamType_ID"] = System.DBNull.Value;
            if(this.ExamName != null)
                dr["Exam_Name"] = this.ExamName;
            else
                dr["Exam_Name"] = System.DBNull.Value;
            if(this.YearID != null)
                dr["Year_ID"] = this.YearID;
            else
                dr["Year_ID"] = System.DBNull.Value;
            if(this.SchoolID != null)
                dr["School_ID"] = this.SchoolID;
            else
                dr["School_ID"] = System.DBNull.Value;
            // Each call adds exactly one row, built from the current property values.
            ds.Tables[TABLE_NAME].Rows.Add(dr);
        }
        
        /// <summary>
        /// Method to map the property values of this object from a specified DataRow.
        /// </summary>
        /// <param name="dr">DataRow to map from.</param>
        protected void MapFrom(DataRow dr)
        {
            // DBNull is read back as null, which mirrors MapTo. Convert.ToString turns non-string
            // column types into text, so a numeric key is read as its digits.
            if(dr["Exam_ID"] == System.DBNull.Value)
                this.ExamID = null;		
            else
                this.ExamID = Convert.ToString(dr["Exam_ID"]);
            if(dr["Class_ID"] == System.DBNull.Value)
                this.ClassID = null;		
            else
                this.ClassID = Convert.ToString(dr["Class_ID"]);
            if(dr["ExamType_ID"] == System.DBNull.Value)
                this.ExamTypeID = null;		
            else
                this.ExamTypeID = Convert.ToString(dr["ExamType_ID"]);
            if(dr["Exam_Name"] == System.DBNull.Value)
                this.ExamName = null;		
            else
                this.ExamName = Convert.ToString(dr["Exam_Name"]);
            if(dr["Year_ID"] == System.DBNull.Value)
                this.YearID = null;		
            else
                this.YearID = Convert.ToString(dr["Year_ID"]);
            if(dr["School_ID"] == System.DBNull.Value)
                this.SchoolID = null;		
            else
                this.SchoolID = Convert.ToString(dr["School_ID"]);
        }



        /// <summary>
        /// Maps a DataSet to an array of ClassExams objects.
        /// </summary>
        /// <param name="ds">DataSet to map from.</param>
        /// <returns>Array of ClassExams objects.</returns>
        public static ClassExams[] MapFrom(DataSet ds)
        {
            List<ClassExams> classExamss;
            ClassExams classExams;

            classExamss = new List<ClassExams>();

            if(ds == null)
                throw new System.ApplicationException("Cannot map to dataset null.");
            
            // A table with no rows yields an empty array rather than an exception.
            if(ds.Tables[TABLE_NAME].Rows.Count==0)
               return classExamss.ToArray();

            if(ds.Tables[TABLE_NAME] == null)
                throw new System.ApplicationException("Cannot find table [velveria].[ClassExams] in DataSet."); 
                
            
            if(ds.Tables[TABLE_NAME].Rows.Count < 1)
                throw new System.ApplicationException("Table [velveria].[ClassExams] is empty.");        
            

            // One object is created per row, in row order.
            foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{	
				classExams = new ClassExams();
                classExams.MapFrom(dr);
                classExamss.Add(classExams);
			}
            
            return classExamss.ToArray();
        }



        #endregion
        
        #region Methods
        /// <summary>
        /// Method to simplify the process of getting ClassExams objects from the database.
        /// </summary>
        /// <param name="ExamID">Value for ExamID</param>
        /// <param name="SchoolID">Value for SchoolID</param>
        /// <returns>An object of type ClassExams class.</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ClassExams Get(string examID, string schoolID)
        {
            Database database;
            string storedProcName;
            DbCommand dbCommand;
            DataSet ds;
            ClassExams classExams;

            // Each call creates a Database for the default configured connection and does not keep
            // it between calls.
            database = DatabaseFactory.CreateDatabase();
            storedProcName = "[velveria].ClassExams_SELECT";
            // Enterprise Library discovers the procedure's parameters and assigns these values by
            // position, so the argument order must match the parameter order of ClassExams_SELECT.
            dbCommand = database.GetStoredProcCommand(storedProcName, examID, schoolID);
            ds = database.ExecuteDataSet(dbCommand);
            classExams = new ClassExams();

            // An empty result set is treated as "not found" and throws rather than returning null.
            if(!(ds != null && ds.Tables[0].Rows.Count != 0))
                throw new System.ApplicationException("Could not get ClassExams ID:" + examID.ToString() + schoolID.ToString() + " from Database.");

            ds.Tables[0].TableName = TABLE_NAME;
            // Only the first row is mapped; any further rows are ignored.
            classExams.MapFrom(ds.Tables[0].Rows[0]);
            return classExams;
        }


        /// <summary>
        /// Method to simplify the process of adding ClassExams objects to the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="ClassID">Value for classID</param>
        /// <param name="ExamTypeID">Value for examTypeID</param>
        /// <param name="ExamName">Value for examName</param>
        /// <param name="YearID">Value for yearID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        /// <param name="transaction">Transaction.</param>
        public void Insert(string examID, string classID, string examTypeID, string examName, string yearID, string schoolID, DbTransaction transaction)
        {
            Database database;
            DbCommand dbCommand;
            string storedProcName;
            database = DatabaseFactory.CreateDatabase();
            storedProcName = "[velveria].ClassExams_INSERT";
            // The values are bound by position, in the parameter order of ClassExams_INSERT. The
            // scalar result is not used.
            dbCommand = database.GetStoredProcCommand(storedProcName, examID, classID, examTypeID, examName, yearID, schoolID);
            // A null transaction runs the command on its own connection. A given transaction ties
            // the insert to that transaction's connection and commit.
            if(transaction != null)
                database.ExecuteScalar(dbCommand, transaction);      
            else
                database.ExecuteScalar(dbCommand);
        }
        
        /// <summary>
        /// Method to simplify the process of adding a ClassExams object to the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="ClassID">Value for classID</param>
        /// <param name="ExamTypeID">Value for examTypeID</param>
        /// <param name="ExamName">Value for examName</param>
        /// <param name="YearID">Value for yearID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string examID, string classID, string examTypeID, string examName, string yearID, string schoolID)
        {
            // Passes a null transaction, so the insert is not enlisted in any transaction.
            Insert(examID, classID, examTypeID, examName, yearID, schoolID, null);
        }
        
        /// <summary>
        /// Inserts an object of type ClassExams into the database using a transaction.
        /// </summary>
        /// <param name="transaction">Transaction.</param>
        public void Insert(DbTransaction transaction)
        {
            // The current property values are inserted, so every property must be set beforehand.
            Insert(this.ExamID, this.ClassID, this.ExamTypeID, this.ExamName, this.YearID, this.SchoolID, transaction);
        }
        
        /// <summary>
        /// Inserts an object of type ClassExams into the database.
        /// </summary>
        public void Insert()
        {
            // The insert runs without a transaction.
            Insert(null);
        }
        /// <summary>
        /// Method to simplify the process of updating a ClassExams object to the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="ClassID">Value for classID</param>
        /// <param name="ExamTypeID">Value for examTypeID</param>
        /// <param name="ExamName">Value for examName</param>
        /// <param name="YearID">Value for yearID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        /// <param name="transaction">Transaction.</param>
        public static void Update(string examID, string classID, string examTypeID, string examName, string yearID, string schoolID, DbTransaction transaction)
        {
            Database database;
            DataSet ds;
            string storedProcName = "[velveria].ClassExams_UPDATE";
            database = DatabaseFactory.CreateDatabase();
            DbCommand dbCommand = database.GetStoredProcCommand(storedProcName);
            database.DiscoverParameters(dbCommand);
            // The update by values sets each parameter directly instead of going through a
            // DataSet.
            dbCommand.Parameters["@examID"].Value = (object)examID ?? System.DBNull.Value;
            dbCommand.Parameters["@classID"].Value = (object)classID ?? System.DBNull.Value;
            dbCommand.Parameters["@examTypeID"].Value = (object)examTypeID ?? System.DBNull.Value;
            dbCommand.Parameters["@examName"].Value = (object)examName ?? System.DBNull.Value;
            dbCommand.Parameters["@yearID"].Value = (object)yearID ?? System.DBNull.Value;
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
            // A null transaction runs the update on its own; otherwise it commits or rolls back
            // with the caller's transaction.
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
            

            

        }
        
        /// <summary>
        /// Updates a object of type ClassExams into the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="ClassID">Value for classID</param>
        /// <param name="ExamTypeID">Value for examTypeID</param>
        /// <param name="ExamName">Value for examName</param>
        /// <param name="YearID">Value for yearID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string examID, string classID, string examTypeID, string examName, string yearID, string schoolID)
        {
            Update(examID, classID, examTypeID, examName, yearID, schoolID, null);
        }

        /// <summary>
		/// Updates a object of type ClassExams into the database.
		/// </summary>
		/// <param name="classExams">ClassExams object to Update.</param>
		public static void Update(ClassExams classExams)
		{
			// This goes through the instance Update, which writes via a DataSet and the adapter
			// rather than by parameter values.
			classExams.Update();
		} 
		
		/// <summary>
		/// Updates a object of type ClassExams into the database using a transaction.
		/// </summary>
		/// <param name="classExams">ClassExams object to Update.</param>
		/// <param name="transaction"></param>
		public static void Update(ClassExams classExams, DbTransaction transaction)
		{
			classExams.Update(transaction);
		} 
		
        
    
        /// <summary>
        /// Updates a object of type ClassExams into the database using a transaction.
        /// </summary>
        /// <param name="transaction">Transaction.</param>
        public void Update(DbTransaction transaction)
        {
            DataSet ds;
            string storedProcName = "[velveria].ClassExams_UPDATE";
            Database database = DatabaseFactory.CreateDatabase();
            DbCommand dbCommand = database.GetStoredProcCommand(storedProcName);
            // Parameters are then looked up by name, with the "@" prefix. A name the procedure
            // does not declare makes the indexer throw.
            database.DiscoverParameters(dbCommand);
            // SourceColumn makes the adapter fill each parameter from that column of the row being
            // saved. These names must match the column names MapTo creates.
            dbCommand.Parameters["@examID"].SourceColumn = "Exam_ID";
            dbCommand.Parameters["@classID"].SourceColumn = "Class_ID";
            dbCommand.Parameters["@examTypeID"].SourceColumn = "ExamType_ID";
            dbCommand.Parameters["@examName"].SourceColumn = "Exam_Name";
            dbCommand.Parameters["@yearID"].SourceColumn = "Year_ID";
            dbCommand.Parameters["@schoolID"].SourceColumn = "School_ID";
            ds = new DataSet();
            MapTo(ds);
            // AcceptChanges turns the new row from Added into Unchanged. SetModified only accepts
            // an Unchanged row, so the two calls must stay in this order.
            ds.AcceptChanges();
            // A Modified row makes UpdateDataSet send the row to the update command alone, so the
            // null insert and delete commands are never needed. MapTo put its table into this new
            // DataSet, so Tables[0] is that table.
            ds.Tables[0].Rows[0].SetModified();
            if (transaction == null)
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
        }
        
        
        /// <summary>
        /// Updates a object of type ClassExams into the database.
        /// </summary>
        public void Update()
        {
            // The update runs without a transaction.
            this.Update(null);
        }
    
    
        /// <summary>
        /// Method to simplify the process of deleting a ClassExams object from the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        /// <param name="transaction">Transaction.</param>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string examID, string schoolID, DbTransaction transaction)
        {
            Database database;
            string storedProcName;
            DbCommand dbCommand;
            // Create a database object.
            database = DatabaseFactory.CreateDatabase();
            storedProcName = "[velveria].ClassExams_DELETE";
            // Create a DbCommand object for a SQL query
            dbCommand = database.GetStoredProcCommand(storedProcName, examID, schoolID); ;
            // Execute the stored procedure using the transaction
            if(transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);      
            else
                database.ExecuteNonQuery(dbCommand);
        }
        
        /// <summary>
        /// Deletes a object of type ClassExams from the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string examID, string schoolID)
        {
            Delete(examID, schoolID, null);
        }
        
        /// <summary>
        /// Deletes an object of type ClassExams from the database
        /// using the transaction.
        /// </summary>
        /// <param name="transaction">Transaction.</param>
        public void Delete(DbTransaction transaction)
        {
            // Create a database object.
            Database database = DatabaseFactory.CreateDatabase();
            string storedProcName = "[velveria].ClassExams_DELETE";
            // Create a DbCommand object for a SQL query
            DbCommand dbCommand;
            // Only the current ExamID and SchoolID are sent; the other properties play no part in
            // the delete.
            dbCommand = database.GetStoredProcCommand(storedProcName, ExamID, SchoolID);
            // Execute the stored procedure using the transaction
            if(transaction != null)
                database.ExecuteNonQuery(dbCommand, transaction);      
            else
                database.ExecuteNonQuery(dbCommand);
        }



        /// <summary>
        /// Deletes a object of type ClassExams from the database.
        /// </summary>
        public void Delete()
        {
            // The delete runs without a transaction.
            this.Delete(null);
        }    
        

 

        /// <summary>
        /// Method to simplify the process of getting ClassExams objects from the database.
        /// </summary>
        /// <param name="ExamID">Value for examID</param>
        /// <param name="ClassID">Value for classID</param>
        /// <param name="ExamTypeID">Value for examTypeID</param>
        /// <param name="ExamName">Value for examName</param>
        /// <param name="YearID">Value for yearID</param>
        /// <param name="SchoolID">Value for schoolID</param>
        /// <returns>An array of objects of type ClassExams.</returns>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static ClassExams[] Search(string examID, string classID, string examTypeID, string examName, string yearID, string schoolID)
        {
            Database database;
            string storedProcName;
            DbCommand dbCommand;
            DataSet ds;
            database = DatabaseFactory.CreateDatabase();
            storedProcName = "[velveria].ClassExams_SEARCH";
            // The values are bound by position to ClassExams_SEARCH, so the six filters must keep
            // the procedure's parameter order.
            dbCommand = database.GetStoredProcCommand(storedProcName, examID, classID, examTypeID, examName, yearID, schoolID);
            ds = database.ExecuteDataSet(dbCommand);
            // MapFrom(DataSet) looks the table up by TABLE_NAME, so the result table must be
            // renamed first.
            ds.Tables[0].TableName = TABLE_NAME;
            return MapFrom(ds);
        }
        
        /// <summary>
        /// Method to Search ClassExams from the Database.
        /// </summary>
        /// <param name="searchObject">A ClassExams search object to filter by.</param>
        /// <returns>Array of objects of type ClassExams.</returns>
        public static ClassExams[] Search(ClassExams searchObject)
        {
            // Each property of the search object is passed as a filter value, including the ones
            // left null.
            return Search(searchObject.ExamID, searchObject.ClassID, searchObject.ExamTypeID, searchObject.ExamName, searchObject.YearID, searchObject.SchoolID);
        }
        
        /// <summary>
        /// Gets all objects of type ClassExams from the database.
        /// </summary>
        /// <returns>Array of objects of type ClassExams.</returns>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static ClassExams[] Search()
        {
            // Every filter is null, so what comes back depends on how ClassExams_SEARCH treats
            // null filters.
            return Search(null, null, null, null, null, null);
        }
        #endregion



    }
}
