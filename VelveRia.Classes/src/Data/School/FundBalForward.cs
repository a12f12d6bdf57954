/*
 * Maps rows of the [myfinance].[FundBalForward] table to an object with six nullable fields, and
 * runs that table's select, insert, update, delete and search stored procedures through the
 * Enterprise Library Database returned by DatabaseFactory.CreateDatabase. Reads come back as a
 * DataSet whose first table is renamed to TABLE_NAME and turned into objects by MapFrom, which
 * converts DBNull to null column by column. Writes either pass values by position, set discovered
 * parameters by name, or, for the instance Update, build a one-row DataSet with MapTo and send it
 * through UpdateDataSet. Each write has an overload taking a DbTransaction, and passing null runs
 * the command outside any transaction.
 */
using System;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data;
using System.Data.Common;
using System.ComponentModel;

namespace VelveRia.Classes.Data.School {


    #region class FundBalForward

    /// <summary>
    /// Persistent class for [myfinance].[FundBalForward]
    /// 
    /// Enterprise Library 2.0
    /// 
    /// </summary>
    [Serializable()]
    [DataObject()]
    public  class FundBalForward {

        #region private properties

		/// <summary>
		/// Each field holds null when the matching column is DBNull, and MapTo and MapFrom convert
		/// between the two in both directions.
		/// </summary>
		private  string _studentID ;
		private  string _schoolID ;
		/// <summary>
		/// Amount and Credit are nullable so that a missing value stays apart from 0 or false.
		/// </summary>
		private  double? _amount ;
		private  bool? _credit ;
		private  string _classID ;
		private  string _termID ;
		#endregion

        #region public properties

		/// <summary>
		/// StudentID and SchoolID together are the key values passed to the SELECT and DELETE
		/// procedures.
		/// </summary>
		public string StudentID
		{
			get
			{
				return _studentID ;				
			}
			set
			{
				_studentID = value ;
			}
		}


		public string SchoolID
		{
			get
			{
				return _schoolID ;				
			}
			set
			{
				_schoolID = value ;
			}
		}


		public double? Amount
		{
			get
			{
				return _amount ;				
			}
			set
			{
				_amount = value ;
			}
		}


		public bool? Credit
		{
			get
			{
				return _credit ;				
			}
			set
			{
				_credit = value ;
			}
		}


		public string ClassID
		{
			get
			{
				return _classID ;				
			}
			set
			{
				_classID = value ;
			}
		}


		public string TermID
		{
			get
			{
				return _termID ;				
			}
			set
			{
				_termID = value ;
			}
		}


        #endregion

        #region serialize

        // STATIC UTILITY PROPERTIES AND METHODS

        // The name of the Table
        static readonly string TABLE_NAME = @"[myfinance].[FundBalForward]";

        // Maps to a supplied Dataset
        protected void MapTo(DataSet ds)
        {
            // If the DataSet is null
            if(ds == null) ds = new DataSet();

            // If table is already mapped

            if( ds.Tables["TABLE_NAME"] == null ) ds.Tables.Add( FundBalForward.TABLE_NAME ) ;

            //  Map columns to DataSet table
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("StudentID", typeof(string));
            // These column names must match the SourceColumn names set in Update(DbTransaction),
            // because the adapter reads parameter values from the row by those names.
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("SchoolID", typeof(string));
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("Amount", typeof(double));
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("Credit", typeof(bool));
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("ClassID", typeof(string));
            ds.Tables[FundBalForward.TABLE_NAME].Columns.Add("TermID", typeof(string));
  
            // Each property is copied into the new row with null written as DBNull.Value, since a
            // DataRow column rejects a plain null.
            DataRow dr ;

            //  Create empty DataRow
            dr = ds.Tables[FundBalForward.TABLE_NAME].NewRow();

			// If StudentID has null value
			if( StudentID == null )
			{
				dr["StudentID"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["StudentID"] = StudentID ;
			}
			// If SchoolID has null value
			if( SchoolID == null )
			{
				dr["SchoolID"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["SchoolID"] = SchoolID ;
			}
			// If Amount has null value
			if( Amount == null )
			{
				dr["Amount"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["Amount"] = Amount ;
			}
			// If Credit has null value
			if( Credit == null )
			{
				dr["Credit"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["Credit"] = Credit ;
			}
			// If ClassID has null value
			if( ClassID == null )
			{
				dr["ClassID"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["ClassID"] = ClassID ;
			}
			// If TermID has null value
			if( TermID == null )
			{
				dr["TermID"] = System.DBNull.Value ;
			}
            
			else
			{
				dr["TermID"] = TermID ;
			}
            // Add DataRow to DataTable
            ds.Tables[FundBalForward.TABLE_NAME].Rows.Add(dr);
        }

        // Maps DataRow to class member properties
        protected void MapFrom(DataRow dr)
        {
			// If StudentID SQL value is NULL
			if( dr["StudentID"] == System.DBNull.Value  )
			{
				// The row must carry all six column names, because the indexer throws on an
				// unknown column; a DBNull becomes null and any other value goes through Convert.
				this.StudentID = null ;
			} 
            
			else
			{
				this.StudentID = Convert.ToString(dr["StudentID"]) ;
			}
			// If SchoolID SQL value is NULL
			if( dr["SchoolID"] == System.DBNull.Value  )
			{
				this.SchoolID = null ;
			} 
            
			else
			{
				this.SchoolID = Convert.ToString(dr["SchoolID"]) ;
			}
			// If Amount SQL value is NULL
			if( dr["Amount"] == System.DBNull.Value  )
			{
				this.Amount = null ;
			} 
            
			else
			{
				this.Amount = Convert.ToDouble(dr["Amount"]) ;
			}
			// If Credit SQL value is NULL
			if( dr["Credit"] == System.DBNull.Value  )
			{
				this.Credit = null ;
			} 
            
			else
			{
				// Convert.ToBoolean also accepts a numeric value, giving false for 0 and true for
				// anything else.
				this.Credit = Convert.ToBoolean(dr["Credit"]) ;
			}
			// If ClassID SQL value is NULL
			if( dr["ClassID"] == System.DBNull.Value  )
			{
				this.ClassID = null ;
			} 
            
			else
			{
				this.ClassID = Convert.ToString(dr["ClassID"]) ;
			}
			// If TermID SQL value is NULL
			if( dr["TermID"] == System.DBNull.Value  )
			{
				this.TermID = null ;
			} 
            
			else
			{
				this.TermID = Convert.ToString(dr["TermID"]) ;
			}
        }

        // Map an array of FundBalForward from a DataSet        
        public static FundBalForward[] MapFrom(DataSet ds)
        {
            // The DataSet must hold a table named TABLE_NAME, which is why Search renames its
            // first result table before calling here; a table with no rows yields an empty array,
            // not an error.
            List<FundBalForward> list = new List<FundBalForward>();

            // If the DataSet is null
            if( ds == null ) throw new ApplicationException(@"Cannot map to dataset null.");

            // if no rows, quit
            if(ds.Tables[TABLE_NAME].Rows.Count == 0) return list.ToArray();

            // If the DataSet has no instance of the table
            if( ds.Tables[TABLE_NAME] == null ) throw new ApplicationException(@"Cannot find table [myfinance].[FundBalForward] in DataSet.");

            // If empty DataSet
            if( ds.Tables[TABLE_NAME].Rows.Count < 1 ) throw new ApplicationException(@"Table [myfinance].[FundBalForward] is empty.");
            // One new object is made per row, so the array keeps the row order the procedure
            // returned.
            foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
            {
                FundBalForward fundBalForward = new FundBalForward();
                fundBalForward.MapFrom(dr);
                list.Add(fundBalForward);
            }
            return list.ToArray();

        }
        #endregion

        #region Get
        
        /// <summary>
        /// DataObjectMethod exposes this to data-source designers, and false marks it as not the
        /// default select. Get maps only the first returned row, and a missing DataSet or an empty
        /// first table raises ApplicationException.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static FundBalForward Get(string studentID, string schoolID)
        {

			FundBalForward fundBalForward   = new FundBalForward();   
			DataSet ds = null ;

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_SELECT";

            // Given values, GetStoredProcCommand discovers the procedure's parameters and assigns
            // the values in order, so studentID and schoolID must follow the procedure's own
            // parameter order.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
            ds = database.ExecuteDataSet(dbCommand);

           if (ds == null || ds.Tables[0].Rows.Count == 0 )
              throw new ApplicationException(@"Could not get FundBalForward ID:" + studentID.ToString() + schoolID.ToString() + " from Database.");

            // FIRST Table in DataSet mapped to DataSet of name myfinance.FundBalForward 
            ds.Tables[0].TableName = FundBalForward.TABLE_NAME;

            // Maps the FIRST DataRow to public properties of FundBalForward
			fundBalForward.MapFrom(ds.Tables[0].Rows[0]);

			return fundBalForward;
        }
        
        #endregion

        #region Insert

        /// <summary>
        /// This overload is an instance method but reads none of the object's fields; only
        /// Insert(DbTransaction) and Insert() pass the properties. The value ExecuteScalar returns
        /// is discarded.
        /// </summary>
        public void Insert(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_INSERT";

            // The six values are matched to the INSERT procedure's parameters by position, not by
            // name.
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, amount, credit, classID, termID);
            // With a transaction the command runs on that transaction's connection, so it commits
            // or rolls back with the caller's other work.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
            database.ExecuteScalar(dbCommand, transaction);
        }

        /// <summary>
        /// Marked as the default insert method for data-source designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID)
        {
            Insert(studentID, schoolID, amount, credit, classID, termID, null);
        }

        public void Insert(DbTransaction transaction)
        {
            // Sends the object's current property values, in the same positional order as the
            // parameter list above.
            Insert(StudentID, SchoolID, Amount, Credit, ClassID, TermID, transaction);
        }

        public void Insert()
        {
                Insert(null);

        }
        #endregion
        
        #region Update
        
        public static void Update(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_UPDATE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            // Discover parameters
            database.DiscoverParameters(dbCommand);

            // Set DbCommand parameters
            dbCommand.Parameters["@studentID"].Value = (object)studentID ?? System.DBNull.Value ;
            // The cast to object lets ?? choose between the value and DBNull.Value; for example,
            // an amount of null sends DBNull, while 5.0 sends a boxed 5.0.
            dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value ;
            dbCommand.Parameters["@amount"].Value = (object)amount ?? System.DBNull.Value ;
            dbCommand.Parameters["@credit"].Value = (object)credit ?? System.DBNull.Value ;
            dbCommand.Parameters["@classID"].Value = (object)classID ?? System.DBNull.Value ;
            dbCommand.Parameters["@termID"].Value = (object)termID ?? System.DBNull.Value ;
            if (transaction == null)
                database.ExecuteNonQuery(dbCommand);
            else
                database.ExecuteNonQuery(dbCommand, transaction);
        }

        [DataObjectMethod(DataObjectMethodType.Update, true)]
        public static void Update(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID)
        {
            Update(studentID, schoolID, amount, credit, classID, termID, null);
        }
		
        /// <summary>
        /// Both static wrappers call the instance Update, so the values come from the object's
        /// properties, and a null argument throws NullReferenceException.
        /// </summary>
        public static void Update(FundBalForward fundBalForward)
        {
            fundBalForward.Update();
        }

        public static void Update(FundBalForward fundBalForward, DbTransaction transaction)
        {
            fundBalForward.Update(transaction);
        }

        /// <summary>
        /// Builds a one-row DataSet from the properties with MapTo. AcceptChanges turns the new
        /// Added row into an Unchanged one, and SetModified then marks it Modified, the state for
        /// which UpdateDataSet runs the update command. Without AcceptChanges, SetModified would
        /// throw on an Added row; without SetModified, the Unchanged row would be skipped. The
        /// insert and delete commands are null, so only the update command can run.
        /// </summary>
        public void Update(DbTransaction transaction)
		{
			// create empty DataSet
			DataSet ds ;

			// create Database instance
            Database database = DatabaseFactory.CreateDatabase();

            // set up a command
            string sqlCommand = "[myfinance].FundBalForward_UPDATE";
            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

            // Discover parameters
            database.DiscoverParameters(dbCommand);

            // Map parameters

            dbCommand.Parameters["@studentID"].SourceColumn = @"StudentID";
            // SourceColumn tells the adapter which DataRow column fills each parameter when the
            // Modified row is sent.
            dbCommand.Parameters["@schoolID"].SourceColumn = @"SchoolID";
            dbCommand.Parameters["@amount"].SourceColumn = @"Amount";
            dbCommand.Parameters["@credit"].SourceColumn = @"Credit";
            dbCommand.Parameters["@classID"].SourceColumn = @"ClassID";
            dbCommand.Parameters["@termID"].SourceColumn = @"TermID";
      

            // Create a new DataSet
            ds = new DataSet();

            // Map thie FundBalForward instance to DataSet
            MapTo( ds );

            // Accept all Changes
            ds.AcceptChanges();

            // Set the row state to Modified
            ds.Tables[0].Rows[0].SetModified();

            // Call to Update
            if (transaction == null)
                database.UpdateDataSet(ds, FundBalForward.TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
            else
                database.UpdateDataSet(ds, FundBalForward.TABLE_NAME, null, dbCommand, null, transaction);    				            
		}
		
        public void Update()
        {
			// The cast is needed because a bare null would fit both Update(DbTransaction) and the
			// static Update(FundBalForward), and the call would be ambiguous.
			Update((DbTransaction)null);
        }
        
        #endregion

        #region Delete
        /// <summary>
        /// Deletes by the two key values, passed by position to the DELETE procedure in its
        /// parameter order.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, false)]
        public static void Delete(string studentID, string schoolID, DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID);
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
        /// Marked as the default delete method for data-source designers.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Delete, true)]
        public static void Delete(string studentID, string schoolID)
        {
            Delete(studentID, schoolID, null);
        }

        /// <summary>
        /// Uses only the StudentID and SchoolID properties as the key, and the other fields play no
        /// part.
        /// </summary>
        public void Delete(DbTransaction transaction)
        {
            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_DELETE";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, StudentID, SchoolID);
            if (transaction != null)
            {
                database.ExecuteNonQuery(dbCommand, transaction);
            }
            else
            {
                database.ExecuteNonQuery(dbCommand);
            }

        }

        public void Delete()
        {
            // Here null needs no cast, since the static Delete overloads take two or three
            // arguments and only Delete(DbTransaction) fits one.
            Delete(null);

        }
        #endregion

        #region Search
        /// <summary>
        /// Passes all six filters by position, and how each null filter is treated is left to the
        /// SEARCH procedure.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, false)]
        public static FundBalForward[] Search(string studentID, string schoolID, double? amount, bool? credit, string classID, string termID)
        {

            DataSet ds;

            Database database = DatabaseFactory.CreateDatabase();
            string sqlCommand = "[myfinance].FundBalForward_SEARCH";


            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, amount, credit, classID, termID);
            ds = database.ExecuteDataSet(dbCommand);

            // FIRST Table in DataSet mapped to DataSet of name myfinance.FundBalForward
            ds.Tables[0].TableName = FundBalForward.TABLE_NAME;

            // instantiate and return an array of instances of FundBalForward
            return MapFrom(ds);




        }

        public static FundBalForward[] Search(FundBalForward searchObject)
        {
            // Copies every property of searchObject into the filters, so a null searchObject
            // throws NullReferenceException.
            return Search(searchObject.StudentID, searchObject.SchoolID, searchObject.Amount, searchObject.Credit, searchObject.ClassID, searchObject.TermID);
        }

        /// <summary>
        /// Marked as the default select for data-source designers; it calls the full Search with
        /// every filter set to null.
        /// </summary>
        [DataObjectMethod(DataObjectMethodType.Select, true)]
        public static FundBalForward[] Search()
        {
            return Search(null, null, null, null, null, null);
        }

        #endregion

    }
    #endregion
}
