/*
 * Reads and writes rows of the [velveria].[NextTermBegins] table, where a row is addressed by a
 * SchoolID and TermID pair, by running stored procedures on the default Enterprise Library
 * database. Get and Search run the SELECT and SEARCH procedures, rename the first result table to
 * TABLE_NAME and build instances from its rows with MapFrom. Insert, Delete and the static Update
 * give their values to the procedures directly. The instance Update instead copies the object into
 * a one-row DataSet with MapTo and lets UpdateDataSet pass it to the UPDATE procedure. Overloads
 * without a transaction argument pass null, which runs the command outside any transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Manager of the base functionality of Table [velveria].[NextTermBegins].
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObject(true)]
	public class NextTermBegins
	{
		/// <summary>
		/// Used as the DataTable name in several places, so they must agree: MapTo builds its table
		/// under this name, Get and Search rename the first result table to it, and
		/// MapFrom(DataSet) and UpdateDataSet look the table up by it.
		/// </summary>
		private static readonly string TABLE_NAME="[velveria].[NextTermBegins]";
		
		#region Public Properties
		/// <summary>
		/// Getter & Setter for SchoolID : System.String.
		/// </summary>
		private string _schoolID;
		/// <summary>
		/// With TermID, this is the value that Get and both Delete methods pass to pick out one
		/// row.
		/// </summary>
		public string SchoolID
		{
			get
			{
				return  _schoolID;
			}
			set
			{
				_schoolID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for TermID : System.String.
		/// </summary>
		private string _termID;
		public string TermID
		{
			get
			{
				return  _termID;
			}
			set
			{
				_termID = value;
			}
		}
				
		/// <summary>
		/// Getter & Setter for BeginDate : System.Nullable`1[System.DateTime].
		/// </summary>
		private DateTime? _beginDate;
		/// <summary>
		/// Nullable so that a missing begin date survives the round trip: MapFrom turns DBNull into
		/// null, and MapTo and the static Update turn null back into DBNull.
		/// </summary>
		public DateTime? BeginDate
		{
			get
			{
				return  _beginDate;
			}
			set
			{
				_beginDate = value;
			}
		}
        		#endregion	//Public Properties
		
		#region Data Manipulation Methods
		
		/// <summary>
		/// Maps to DataSet ds, from Entity.
		/// </summary>
		protected void MapTo(DataSet ds)
        {
			if (ds == null) ds = new DataSet();
            if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			
            // Update hands MapTo a new DataSet, so these columns are created on an empty table.
            // Their names must match the SourceColumn values set in Update(DbTransaction).
            ds.Tables[TABLE_NAME].Columns.Add("SchoolID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("TermID",typeof(System.String));
			ds.Tables[TABLE_NAME].Columns.Add("BeginDate",typeof(System.DateTime));

			// NewRow gives a detached row with the table's columns. It joins the table, in the
			// Added state, only when Rows.Add runs below.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
						
            		// Null properties are stored as DBNull.Value, the DataRow form of a missing
            		// value, which the adapter sends to the procedure as SQL NULL.
            		if (SchoolID==null)
			dr["SchoolID"] = DBNull.Value;
		else
			dr["SchoolID"] = SchoolID;
	            		if (TermID==null)
			dr["TermID"] = DBNull.Value;
		else
			dr["TermID"] = TermID;
	            		if (BeginDate==null)
			dr["BeginDate"] = DBNull.Value;
		else
			dr["BeginDate"] = BeginDate;
				
			ds.Tables[TABLE_NAME].Rows.Add(dr);

		}
		
		
		/// <summary>
		/// Maps from DataRow dr, to Entity.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
									         			// Every column read here must exist in the row, or
									         			// the DataRow indexer throws ArgumentException.
									         			// DBNull becomes null, and any other value is
									         			// converted to the property's type.
									         			if (dr["SchoolID"]==DBNull.Value)
				SchoolID=null;
			else
				SchoolID=Convert.ToString(dr["SchoolID"]);
			         			if (dr["TermID"]==DBNull.Value)
				TermID=null;
			else
				TermID=Convert.ToString(dr["TermID"]);
			         			// Convert.ToDateTime returns a DateTime cell as it is and parses a
			         			// string cell using the current culture.
			         			if (dr["BeginDate"]==DBNull.Value)
				BeginDate=null;
			else
				BeginDate=Convert.ToDateTime(dr["BeginDate"]);
			   		}
		
		
		/// <summary>
		/// Maps a DataSet ds to Entity array.
		/// </summary>
		public static NextTermBegins[] MapFrom(DataSet ds)
		{
			// Rows are gathered in a list and returned with ToArray, so a table with no rows gives
			// callers a zero-length array rather than null.
			List<NextTermBegins> _NextTermBeginsArray = new List<NextTermBegins>();
			
			if (ds == null) 
				throw new ApplicationException("Cannot map to dataset null.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return _NextTermBeginsArray.ToArray();
				
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[NextTermBegins] in DataSet.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[NextTermBegins] is empty.");
			
			// One new instance is made per row, in the table's row order, and each is filled by
			// the DataRow overload of MapFrom.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows) 
			{
				NextTermBegins _NextTermBegins = new NextTermBegins();
				_NextTermBegins.MapFrom(dr);
            	_NextTermBeginsArray.Add(_NextTermBegins);
			}
			return _NextTermBeginsArray.ToArray();
		}
		
		/// <summary>
		/// Gets an Entity by PK; if not found throws ApplicationException.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,false)]
		public static NextTermBegins Get(System.String schoolID, System.String termID)
		{
			DataSet ds;
			// CreateDatabase with no name returns the default database set in the application's
			// configuration.
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_SELECT";
			// Values after the procedure name are matched to the procedure's parameters by
			// position, so schoolID and termID must stay in the procedure's declared order.
			DbCommand procCommand = db.GetStoredProcCommand(procName, schoolID , termID );
			
			ds = db.ExecuteDataSet(procCommand);
			
			// A null DataSet or an empty first table counts as not found. For schoolID "S1" and
			// termID "T2" the message reads "Could not get NextTermBegins ID:S1T2 from Database."
			if (ds==null || ds.Tables[0].Rows.Count==0)
			{
				throw new ApplicationException("Could not get NextTermBegins ID:" 
					+ schoolID.ToString()
					+ termID.ToString() + " from Database.");
			}

			ds.Tables[0].TableName = TABLE_NAME;
			NextTermBegins _NextTermBegins = new NextTermBegins();
			// Only the first row is mapped; any further rows the procedure returns are left out.
			_NextTermBegins.MapFrom(ds.Tables[0].Rows[0]);
			return _NextTermBegins;
		}
	    
		/// <summary>
        /// Adds an Entity to Database.
        /// </summary>
		public void Insert(System.String schoolID, System.String termID, System.Nullable<System.DateTime> beginDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_INSERT";
			DbCommand procCommand = db.GetStoredProcCommand(procName, schoolID , termID , beginDate );
			
			// A null transaction runs the procedure on its own. Otherwise the command joins the
			// caller's transaction, and the caller owns its connection and commit.
			if (transaction == null)
				db.ExecuteScalar(procCommand);
			else
				db.ExecuteScalar(procCommand, transaction);
		}
	
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert,true)]
		public void Insert(System.String schoolID, System.String termID, System.Nullable<System.DateTime> beginDate)
		{
			Insert(schoolID, termID, beginDate, null);
		}
        
		public void Insert(DbTransaction transaction)
		{
			// Inserts the current property values, so set all three before calling. Insert()
			// reaches this overload with a null transaction.
			Insert(SchoolID, TermID, BeginDate, transaction);
		}
		
		public void Insert()
		{
			Insert( (DbTransaction) null );
		}
	
        /// <summary>
        /// Update a Database Entity.
        /// </summary>
		public static void Update(System.String schoolID, System.String termID, System.Nullable<System.DateTime> beginDate, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_UPDATE";
				        
			DbCommand procCommand = db.GetStoredProcCommand(procName);
			// DiscoverParameters fills the command from the procedure's metadata. The names used
			// below must therefore match the procedure's parameter names exactly, or the lookup
			// throws.
			db.DiscoverParameters(procCommand);

			// The cast to object lets ?? choose between the value and DBNull.Value. A beginDate
			// with no value boxes to null, so it also becomes DBNull.
			procCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			procCommand.Parameters["@termID"].Value = (object)termID ?? DBNull.Value;
			procCommand.Parameters["@beginDate"].Value = (object)beginDate ?? DBNull.Value;

			if (transaction == null)
				db.ExecuteNonQuery(procCommand);
			else
				db.ExecuteNonQuery(procCommand, transaction);
		}
		
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update,true)]
		public static void Update(System.String schoolID, System.String termID, System.Nullable<System.DateTime> beginDate)
		{
			Update(schoolID, termID, beginDate, null);
		}
		
		public static void Update(NextTermBegins nextTermBegins)
		{
			// Forwards to the instance Update with no transaction; a null nextTermBegins throws
			// NullReferenceException.
			nextTermBegins.Update();
		}
		
		public static void Update(NextTermBegins nextTermBegins, DbTransaction transaction)
		{
			nextTermBegins.Update(transaction);
		}
		
		/// <summary>
		/// Sends this object's values through the UPDATE procedure by way of a DataSet and an
		/// adapter, rather than by setting parameter values directly.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_UPDATE";
				
			
			DbCommand updateCommand = db.GetStoredProcCommand(procName);
			db.DiscoverParameters(updateCommand);
		
			
			                        // SourceColumn tells the adapter which column of the updated
			                        // row feeds each parameter, so these names must match the
			                        // columns MapTo creates.
			                        updateCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			                        updateCommand.Parameters["@termID"].SourceColumn = "TermID";
			                        updateCommand.Parameters["@beginDate"].SourceColumn = "BeginDate";
			                                                    
			DataSet ds = new DataSet();
			MapTo(ds);
			
			// MapTo leaves the row Added, and SetModified works only on an Unchanged row.
			// AcceptChanges therefore comes first, and the Modified state then routes the row to
			// the update command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// The insert and delete commands are null, which is enough because the single row is
			// Modified. Without a transaction, UpdateBehavior.Standard is used.
			if (transaction == null)
				db.UpdateDataSet(ds ,TABLE_NAME, null, updateCommand, null, UpdateBehavior.Standard);
			else
				db.UpdateDataSet(ds ,TABLE_NAME, null, updateCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction) null);
		}
		
		
         /// <summary>
        /// Delete an Entity from Database.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete,false)]
		public static void Delete(System.String schoolID, System.String termID, DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_DELETE";
			
			DbCommand procCommand = db.GetStoredProcCommand(procName, schoolID , termID );

			// The early return keeps the procedure from running a second time outside the
			// transaction.
			if (transaction != null)
			{
				db.ExecuteNonQuery(procCommand, transaction);
				return;
			}

			db.ExecuteNonQuery(procCommand);
		}
		
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete,true)]
		public static void Delete(System.String schoolID, System.String termID)
		{
			Delete(schoolID, termID, null);
		}
		
		public void Delete(DbTransaction transaction)
		{
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_DELETE";
			
			// The key comes from the current SchoolID and TermID properties, so set them before
			// calling.
			DbCommand procCommand = db.GetStoredProcCommand(procName, SchoolID , TermID );

			if (transaction != null)
			{
				db.ExecuteNonQuery(procCommand, transaction);
				return;
			}

			db.ExecuteNonQuery(procCommand);
		}
		         
		public void Delete()
		{
			Delete((DbTransaction) null);
		}
		
        /// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,false)]
		public static NextTermBegins[] Search(System.String schoolID, System.String termID, System.Nullable<System.DateTime> beginDate)
		{
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string procName = "[velveria].NextTermBegins_SEARCH";
			
			// All three values go to the procedure as criteria, in its parameter order. Nulls are
			// passed as given, and the procedure decides how they filter.
			DbCommand procCommand = db.GetStoredProcCommand(procName , schoolID , termID , beginDate );
			
			ds = db.ExecuteDataSet(procCommand);
			
			// The result table is renamed because MapFrom(DataSet) finds its table by TABLE_NAME.
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds);

		}
		
        /// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		public static NextTermBegins[] Search(NextTermBegins searchObject)
		{
			// Uses the search object's properties as the criteria; a null searchObject throws
			// NullReferenceException.
			return Search(searchObject.SchoolID, searchObject.TermID, searchObject.BeginDate);
		}
		
        
		/// <summary>
        /// Search from Database an arary of Entities.
        /// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select,true)]
		public static NextTermBegins[] Search()
		{
		// Passes null for every criterion of the three-argument Search.
		return Search((System.String)null, (System.String)null, (System.Nullable<System.DateTime>)null);		}
		#endregion	//Data Manipulation Methods

		#region Construction & Destruction

		/// <summary>
		/// All properties start out null, and MapTo writes them as DBNull.
		/// </summary>
		public NextTermBegins()
		{
		}
		#endregion	//Construction & Destruction
	}

} //end of root namespace
