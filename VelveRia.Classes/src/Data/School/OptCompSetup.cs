/*
 * Maps setup rows to and from OptCompSetup objects and runs the matching stored procedures. Get
 * and Search execute a procedure, rename its first result table to TABLE_NAME and build objects
 * through MapFrom. Insert and Delete bind values to their procedures by position. The instance
 * Update builds a one-row DataSet with MapTo and lets UpdateDataSet fill the parameters through
 * SourceColumn links. Every DbTransaction overload uses the transaction only when it is non-null.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Row of [velveria].[OptCompSetup] keyed by SchoolID and CompID, with a nullable Enabled flag.
    /// All access goes through the [velveria].OptCompSetup_* stored procedures on the default
    /// Enterprise Library database. The DataObject attributes let designer tools such as
    /// ObjectDataSource list these methods, and the ones marked true are the defaults.
    /// </summary>
    [Serializable]
	[DataObject]
	public class OptCompSetup
	{
		/// <summary>
		/// Name of the table inside every DataSet here. MapTo creates it, and the read paths rename
		/// result tables to it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[OptCompSetup]";

		#region Properties
		private string _schoolID;
		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		private string _compID;
		public string CompID
		{
			get { return _compID; }
			set { _compID = value; }
		}

		/// <summary>
		/// Nullable so that a database NULL survives the round trip. MapTo writes null as DBNull,
		/// and MapFrom reads DBNull back as null, which stays distinct from false.
		/// </summary>
		private bool? _enabled;
		public bool? Enabled
		{
			get { return _enabled; }
			set { _enabled = value; }
		}
		#endregion
	
		#region MapTo
		/// <summary>
		/// Builds the one-row DataSet for the instance Update. The flag column is named "enabled"
		/// in lower case, and Update uses that exact name as a SourceColumn, so the two must change
		/// together.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("CompID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("enabled", typeof(bool));


			DataRow newRow = ds.Tables[TABLE_NAME].NewRow();
			
			if(SchoolID == null)
				newRow["SchoolID"] = DBNull.Value;
			else
				newRow["SchoolID"] = SchoolID;			
			
			if(CompID == null)
				newRow["CompID"] = DBNull.Value;
			else
				newRow["CompID"] = CompID;			
			
			// A null flag becomes DBNull; otherwise the boxed bool is stored as is.
			if(Enabled == null)
				newRow["enabled"] = DBNull.Value;
			else
				newRow["enabled"] = Enabled;			

			ds.Tables[TABLE_NAME].Rows.Add(newRow);
		}
		#endregion
		
		#region MapFrom
		/// <summary>
		/// Reads columns by name, so the procedure's results must include SchoolID, CompID and
		/// enabled. Convert.ToBoolean accepts a bool or a number, so a flag returned as 1 maps to
		/// true and 0 maps to false.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if(dr["SchoolID"] == DBNull.Value)
			{
				string tmpSchoolID = null;
				SchoolID = null;
				SchoolID = tmpSchoolID;
			}
			else
				SchoolID = Convert.ToString(dr["SchoolID"]);		
		
			if(dr["CompID"] == DBNull.Value)
			{
				string tmpCompID = null;
				CompID = null;
				CompID = tmpCompID;
			}
			else
				CompID = Convert.ToString(dr["CompID"]);		
		
			if(dr["enabled"] == DBNull.Value)
			{
				bool? tmpEnabled = null;
				Enabled = null;
				Enabled = tmpEnabled;
			}
			else
				Enabled = Convert.ToBoolean(dr["enabled"]);		
		
		}
		#endregion
		
		#region MapFrom(DataSet)
		/// <summary>
		/// Maps every row of the TABLE_NAME table, in order. An empty table yields an empty array,
		/// and a null DataSet throws.
		/// </summary>
		public static OptCompSetup[] MapFrom(DataSet ds)
		{
			List<OptCompSetup> objectList = new List<OptCompSetup>();

			if (ds == null)
				throw new System.ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return objectList.ToArray();			

			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException(string.Concat("Cannot find table [velveria].[OptCompSetup] in DataSet."));
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException(string.Concat("Table [velveria].[OptCompSetup] is empty."));

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				OptCompSetup objOptCompSetup = new OptCompSetup();
				
				objOptCompSetup.MapFrom(dr);

				objectList.Add(objOptCompSetup);
			}
			
			return objectList.ToArray();
		}
		#endregion
		
		#region Get
		/// <summary>
		/// Fetches the row for one SchoolID and CompID, using only the first row returned. An empty
		/// result raises ApplicationException with the two keys joined, so S1 and C7 read as S1C7.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OptCompSetup Get(string schoolID, string compID)
		{
 DataSet ds;
    
			OptCompSetup objOptCompSetup = new OptCompSetup();

			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_SELECT");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
																schoolID
																,compID
																	);

			ds = database.ExecuteDataSet(dbCommand);

			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new System.ApplicationException("Could not get OptCompSetup ID:" + schoolID.ToString()+compID.ToString() +" from Database.");

			ds.Tables[0].TableName = TABLE_NAME;

			objOptCompSetup.MapFrom(ds.Tables[0].Rows[0]);
 
			return objOptCompSetup;
		}
		#endregion
		
		#region Insert
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string schoolID, string compID, bool? enabled)
		{ Insert(schoolID, compID, enabled, null); }
		
		/// <summary>
		/// Binds the three values to OptCompSetup_INSERT by position; the scalar result is dropped.
		/// </summary>
		public void Insert(string schoolID, string compID, bool? enabled, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_INSERT");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
																schoolID
																,compID
																,enabled
																	);
    
			if(transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		
		public void Insert()
		{
			Insert(this.SchoolID
					,this.CompID
					,this.Enabled
						);
		}
		
		public void Insert(DbTransaction transaction)
		{
			Insert(this.SchoolID
					,this.CompID
					,this.Enabled
						, transaction);
		}
		#endregion
		
		#region Update
        
		/// <summary>
		/// Binds by discovered parameter name. The cast to object matters: a null bool? boxes to
		/// null, and ?? swaps it for DBNull.Value, which ADO.NET sends as SQL NULL. A parameter
		/// whose Value is null is treated as not supplied rather than as NULL.
		/// </summary>
		public static void Update(string schoolID, string compID, bool? enabled, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_UPDATE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters[string.Concat(database.BuildParameterName("schoolID"))].Value = schoolID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("compID"))].Value = compID;
			dbCommand.Parameters[string.Concat(database.BuildParameterName("enabled"))].Value = (object)enabled ?? DBNull.Value;
			
			if(transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
        
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string schoolID, string compID, bool? enabled)
		{
			Update(schoolID
					,compID
					,enabled, null);
		}
		
		public static void Update(OptCompSetup optCompSetup)
		{
			optCompSetup.Update();
		}
		
		public static void Update(OptCompSetup optCompSetup, DbTransaction transaction)
		{
			optCompSetup.Update(transaction);
		}
		
		/// <summary>
		/// Ties each discovered parameter to a MapTo column through SourceColumn. It then marks the
		/// single row Modified after AcceptChanges, so UpdateDataSet sends the row through the
		/// update command, the only command supplied.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
      Database database = DatabaseFactory.CreateDatabase();
      string sqlCommand = string.Concat("[velveria].", "OptCompSetup_UPDATE");
      DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

      database.DiscoverParameters(dbCommand);
      
      dbCommand.Parameters[string.Concat(database.BuildParameterName("schoolID"))].SourceColumn = "SchoolID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("compID"))].SourceColumn = "CompID";
      dbCommand.Parameters[string.Concat(database.BuildParameterName("enabled"))].SourceColumn = "enabled";

			DataSet ds = new DataSet();
			MapTo(ds);
	
			ds.AcceptChanges();

			ds.Tables[0].Rows[0].SetModified();
      
			if(transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
        
		public void Update()
		{
			this.Update((DbTransaction)null);
		}
		#endregion
		
		#region Delete
        
		/// <summary>
		/// Deletes by SchoolID and CompID, bound by position. A non-null transaction makes the
		/// delete run inside it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string schoolID, string compID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_DELETE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
                                                          schoolID
                                                          ,compID
                                                            );
      
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string schoolID, string compID)
		{
			Delete(schoolID
			       ,compID, null);
		}
		
		/// <summary>
		/// Deletes by this object's current keys; Enabled plays no part.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_DELETE");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand,
                                                          SchoolID
                                                          ,CompID
                                                            );
                                                            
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
			this.Delete(null);
		}
		#endregion
		
		#region Search
		/// <summary>
		/// Searches by all three values, Enabled included, and maps every returned row. Renaming
		/// the table first lets MapFrom(DataSet) find it.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static OptCompSetup[] Search(string schoolID, string compID, bool? enabled)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = string.Concat("[velveria].", "OptCompSetup_SEARCH");
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand
			                   				, schoolID
			                   				, compID
			                   				, enabled
																	);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds);
		}
		
		public static OptCompSetup[] Search(OptCompSetup searchObject)
		{
			return Search(searchObject.SchoolID 
						, searchObject.CompID 
						, searchObject.Enabled 
						);
		}
		
		/// <summary>
		/// Default select for data-bound controls; it passes null for each filter, and the
		/// procedure decides what null matches.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static OptCompSetup[] Search()
		{
			return Search( null 
						 , null 
						 , null 
						 );
		}
		#endregion
	}
}
