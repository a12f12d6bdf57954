/*
 * Moves academic remark records, each holding an aggregate range, a remark text and a
 * ClassGroupID, between the database and callers. Every method that reaches the database creates
 * an Enterprise Library Database from the default configuration and runs one procedure, optionally
 * inside a caller's DbTransaction. Get and Search rename the first result table to TABLE_NAME, and
 * the MapFrom pair turns its rows into objects, with DBNull becoming null. The instance Update
 * works the other way: MapTo builds a one-row DataSet whose columns feed the procedure's
 * parameters through a data adapter. The other writes pass their values straight to the command.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
    /// <summary>
    /// Maps one academic remark, identified by RemarkID together with SchoolID, to and from a
    /// DataSet. Calls go through stored procedures in the velveria schema.
    /// </summary>
    [Serializable()]
    [DataObject()]
    public class AcademicRemarks
    {
#region Properties
        private string _remarkID;

        public string RemarkID
        {
            get { return _remarkID; }
            set { _remarkID = value; }
        }
        private string _schoolID;

        public string SchoolID
        {
            get { return _schoolID; }
            set { _schoolID = value; }
        }
        private System.Nullable<decimal> _aggregateFrom;

        /// <summary>
        /// Nullable, so a missing value goes to DBNull in MapTo and comes back as null in MapFrom
        /// rather than as 0.
        /// </summary>
        public System.Nullable<decimal> AggregateFrom
        {
            get { return _aggregateFrom; }
            set { _aggregateFrom = value; }
        }
        private System.Nullable<decimal> _aggregateTo;

        public System.Nullable<decimal> AggregateTo
        {
            get { return _aggregateTo; }
            set { _aggregateTo = value; }
        }
        private string _remark;

        public string Remark
        {
            get { return _remark; }
            set { _remark = value; }
        }
        private string _classGroupID;

        public string ClassGroupID
        {
            get { return _classGroupID; }
            set { _classGroupID = value; }
        }

		/// <summary>
		/// This is the DataTable name, not a query target. Get and Search rename their result table
		/// to it, MapFrom(DataSet) looks the table up by it, and instance Update hands it to
		/// UpdateDataSet, so all of them must agree on it.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Academic_Remarks]" ;
		#endregion
#region Mapping Methods

		/// <summary>
		/// Adds a table named TABLE_NAME with one typed column per property and a single row of
		/// this object's values, writing null properties as DBNull. The column names are the
		/// SourceColumn names that Update(DbTransaction) binds to, so renaming one here means
		/// renaming it there too.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null) ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("RemarkID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("AggregateFrom", typeof(decimal));
			ds.Tables[TABLE_NAME].Columns.Add("AggregateTo", typeof(decimal));
			ds.Tables[TABLE_NAME].Columns.Add("Remark", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ClassGroupID", typeof(string));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			if (!(this.RemarkID == null)) dr["RemarkID"] = this.RemarkID; else dr["RemarkID"] = DBNull.Value;
			if (!(this.SchoolID == null)) dr["SchoolID"] = this.SchoolID; else dr["SchoolID"] = DBNull.Value;
			if (!(this.AggregateFrom == null)) dr["AggregateFrom"] = this.AggregateFrom; else dr["AggregateFrom"] = DBNull.Value;
			if (!(this.AggregateTo == null)) dr["AggregateTo"] = this.AggregateTo; else dr["AggregateTo"] = DBNull.Value;
			if (!(this.Remark == null)) dr["Remark"] = this.Remark; else dr["Remark"] = DBNull.Value;
			if (!(this.ClassGroupID == null)) dr["ClassGroupID"] = this.ClassGroupID; else dr["ClassGroupID"] = DBNull.Value;
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads the six columns by name, so the row must have all of them. DBNull gives null.
		/// Other values go through Convert, so an integer 40 in AggregateFrom becomes 40m.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.RemarkID = (dr["RemarkID"] == DBNull.Value) ? this.RemarkID = null : Convert.ToString(dr["RemarkID"]);
			this.SchoolID = (dr["SchoolID"] == DBNull.Value) ? this.SchoolID = null : Convert.ToString(dr["SchoolID"]);
			this.AggregateFrom = (dr["AggregateFrom"] == DBNull.Value) ? this.AggregateFrom = null : Convert.ToDecimal(dr["AggregateFrom"]);
			this.AggregateTo = (dr["AggregateTo"] == DBNull.Value) ? this.AggregateTo = null : Convert.ToDecimal(dr["AggregateTo"]);
			this.Remark = (dr["Remark"] == DBNull.Value) ? this.Remark = null : Convert.ToString(dr["Remark"]);
			this.ClassGroupID = (dr["ClassGroupID"] == DBNull.Value) ? this.ClassGroupID = null : Convert.ToString(dr["ClassGroupID"]);
		}

		/// <summary>
		/// Creates one AcademicRemarks per row of the TABLE_NAME table, keeping the row order. A
		/// null DataSet raises ApplicationException. A table with no rows returns an empty array,
		/// so a search that matches nothing does not throw.
		/// </summary>
		public static AcademicRemarks[] MapFrom(DataSet ds)
		{
			List<AcademicRemarks> col = new List<AcademicRemarks>();
			if (ds == null) throw new System.ApplicationException("Cannot map to dataset null.");
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) return col.ToArray(); 
			if (ds.Tables[TABLE_NAME] == null) throw new System.ApplicationException("Cannot find table [velveria].[Academic_Remarks] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1 ) throw new System.ApplicationException("Table [velveria].[Academic_Remarks] is empty.");
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				AcademicRemarks newAcademicRemarks = new AcademicRemarks();
				newAcademicRemarks.MapFrom(dr);
				col.Add(newAcademicRemarks);
			}
			return col.ToArray();
		}
#endregion
#region Get Method
       /// <summary>
       /// Passes remarkID and schoolID as positional values, which Enterprise Library assigns to
       /// the procedure's parameters in order. No rows raises ApplicationException. Otherwise only
       /// the first row is mapped and any further rows are ignored.
       /// </summary>
       [DataObjectMethod(DataObjectMethodType.Select, false)]
       public static AcademicRemarks Get(string remarkID, string schoolID)
        {

            AcademicRemarks temp = new AcademicRemarks();

			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].AcademicRemarks_SELECT";

			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, remarkID, schoolID);
			ds = db.ExecuteDataSet(dbCommand);
			if (ds == null || ds.Tables[0].Rows.Count == 0) throw new System.ApplicationException("Could not get AcademicRemarks ID:" + remarkID.ToString() + schoolID.ToString() + " from Database.");
			ds.Tables[0].TableName = TABLE_NAME;
			temp.MapFrom(ds.Tables[0].Rows[0]);
            return temp;
			
        }

#endregion
#region Insert Methods 
		/// <summary>
		/// Sends the arguments positionally to AcademicRemarks_INSERT, so their order must follow
		/// the procedure's parameters. The instance's own properties are neither read nor changed,
		/// and the scalar result is discarded. Passing a transaction leaves the commit or rollback
		/// to the caller.
		/// </summary>
		public void Insert(string remarkID, string schoolID, System.Nullable<decimal> aggregateFrom, System.Nullable<decimal> aggregateTo, string remark, string classGroupID, DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].AcademicRemarks_INSERT";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				remarkID,
				schoolID,
				aggregateFrom,
				aggregateTo,
				remark,
				classGroupID);
			if (transaction == null) db.ExecuteScalar(dbCommand); else db.ExecuteScalar(dbCommand, transaction);
		} 
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
        public void Insert(	string remarkID,string schoolID,System.Nullable<decimal> aggregateFrom,System.Nullable<decimal> aggregateTo,string remark,string classGroupID)
        {
			 Insert(remarkID, schoolID, aggregateFrom, aggregateTo, remark, classGroupID, null);

        }
        /// <summary>
        /// Inserts the current property values.
        /// </summary>
        public void Insert(DbTransaction transaction)
        {
			 Insert(RemarkID, SchoolID, AggregateFrom, AggregateTo, Remark, ClassGroupID, transaction);
        }
        public void Insert()
        {
			 Insert(null);
        }

#endregion
#region Update Methods

		/// <summary>
		/// Unlike Insert, this asks the database for the procedure's parameters with
		/// DiscoverParameters and then sets them by name. The procedure must therefore declare
		/// exactly these six names, or the lookup throws.
		/// </summary>
		public static void Update(	string remarkID, string schoolID, System.Nullable<decimal> aggregateFrom, System.Nullable<decimal> aggregateTo, string remark, string classGroupID, DbTransaction transaction)
		{

			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();

			string sqlCommand = "[velveria].AcademicRemarks_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand) ;
			db.DiscoverParameters(dbCommand);
			// The cast to object lets ?? substitute DBNull.Value, because a parameter whose Value
			// is null is not sent as SQL NULL.
			dbCommand.Parameters["@remarkID"].Value = (object)remarkID ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			// A nullable decimal without a value boxes to a null reference, so ?? catches it the
			// same way.
			dbCommand.Parameters["@aggregateFrom"].Value = (object)aggregateFrom ?? DBNull.Value;
			dbCommand.Parameters["@aggregateTo"].Value = (object)aggregateTo ?? DBNull.Value;
			dbCommand.Parameters["@remark"].Value = (object)remark ?? DBNull.Value;
			dbCommand.Parameters["@classGroupID"].Value = (object)classGroupID ?? DBNull.Value;

            if (transaction == null) db.ExecuteNonQuery(dbCommand); else db.ExecuteNonQuery(dbCommand, transaction);			

		}
		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string remarkID, string schoolID, System.Nullable<decimal> aggregateFrom, System.Nullable<decimal> aggregateTo, string remark, string classGroupID)
		{
			 Update(remarkID, schoolID, aggregateFrom, aggregateTo, remark, classGroupID, null);
		}

		public static void Update(AcademicRemarks academicRemarks)
		{
			academicRemarks.Update();
		}

		public static void Update(AcademicRemarks academicRemarks, DbTransaction transaction)
		{
			academicRemarks.Update(transaction);
		}

		/// <summary>
		/// Binds each discovered parameter to a column of the DataSet built by MapTo, then lets
		/// UpdateDataSet run the update command for the single row. With no transaction,
		/// UpdateBehavior.Standard is used.
		/// </summary>
		public void Update(DbTransaction transaction)
		{

			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			DataSet ds;

			string sqlCommand = "[velveria].AcademicRemarks_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand) ;
			db.DiscoverParameters(dbCommand);
			// SourceColumn names the row column that fills each parameter, and it must match
			// MapTo's column names exactly.
			dbCommand.Parameters["@remarkID"].SourceColumn = "RemarkID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@aggregateFrom"].SourceColumn = "AggregateFrom";
			dbCommand.Parameters["@aggregateTo"].SourceColumn = "AggregateTo";
			dbCommand.Parameters["@remark"].SourceColumn = "Remark";
			dbCommand.Parameters["@classGroupID"].SourceColumn = "ClassGroupID";

			// A fresh DataSet is used because MapTo adds its table and columns to whatever it is
			// given.
			ds = new DataSet();
			MapTo(ds);
			// AcceptChanges moves the new row from Added to Unchanged. SetModified works only on
			// an Unchanged row, and a Modified row makes the adapter use the update command. No
			// insert command is supplied, so an Added row would not be sent as an update.
			ds.AcceptChanges();
			// Change the only record we have to a state of DataRowState.Modified
			ds.Tables[0].Rows[0].SetModified();
			// Update the database record
			if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			 // The cast picks this overload, since a bare null would also fit the static
			 // Update(AcademicRemarks).
			 Update((DbTransaction)null);
		}

#endregion
#region Delete Methods

		/// <summary>
		/// Passes the two keys positionally to AcademicRemarks_DELETE. The count returned by
		/// ExecuteNonQuery is dropped, so the caller cannot tell here whether a row matched.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(  string remarkID, string schoolID, DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].AcademicRemarks_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				remarkID ,
				schoolID 
				);
			if (transaction != null)
			{
				db.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				db.ExecuteNonQuery(dbCommand);
			}
		}
		
		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string remarkID, string schoolID)
		{
			Delete(remarkID, schoolID, null);
		}

		/// <summary>
		/// Keys the delete by this object's RemarkID and SchoolID. No other property is sent.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			//  Create an instance of a database object
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].AcademicRemarks_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				RemarkID 
				,
				SchoolID 
				);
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
	
#endregion
#region Search Methods

		/// <summary>
		/// Sends all six criteria positionally, and the procedure decides how null criteria filter.
		/// The rename lets MapFrom(DataSet) find the table, and no rows gives an empty array.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static AcademicRemarks[] Search(string remarkID, string schoolID, System.Nullable<decimal> aggregateFrom, System.Nullable<decimal> aggregateTo, string remark, string classGroupID)
		{
			//  Create an instance of a database object
			DataSet ds;
			Database db = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[velveria].AcademicRemarks_SEARCH";
			DbCommand dbCommand = db.GetStoredProcCommand(sqlCommand, 
				remarkID,
				schoolID,
				aggregateFrom,
				aggregateTo,
				remark,
				classGroupID);
			ds = db.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			return MapFrom(ds); 
		}

		/// <summary>
		/// Uses searchObject's properties as the criteria, so an object with only SchoolID set
		/// passes that ID and null for the rest.
		/// </summary>
		public static AcademicRemarks[] Search(AcademicRemarks searchObject)
		{
			return Search(searchObject.RemarkID,searchObject.SchoolID,searchObject.AggregateFrom,searchObject.AggregateTo,searchObject.Remark,searchObject.ClassGroupID);
		}

		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static AcademicRemarks[] Search()
		{
			return Search(null,null,null,null,null,null);
		}
#endregion
	}
}
