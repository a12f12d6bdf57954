/*
 * Moves rows of a bibliographic status history table between a DataSet and seven nullable
 * properties, and runs stored procedures to insert and search those rows. Each Insert and Search
 * overload funnels into one fully parameterized overload. That overload gets a Database from the
 * Enterprise Library factory and passes its values to the procedure. Search renames its first
 * result table to TABLE_NAME so the static MapFrom can find it, then builds one object per row
 * through the protected row mapper.
 */
namespace VelveRia.Classes.Data.Library
{
	using System;
	using System.Data;
	using System.Data.SqlClient;
	using System.Collections.Generic;
	using System.Data.Common;

	using Microsoft.Practices.EnterpriseLibrary.Data;
	using System.ComponentModel;

	[Serializable]
	[DataObject]
	public class BiblioStatusHist
	{
		/// <summary>
		/// Used as the DataTable name in MapTo, in both MapFrom overloads and by Search, so all of
		/// them must use this exact string.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[BiblioStatus_Hist]";
		private string _bibID;
		private int? _copyID;
		private string _statusCD;
		private DateTime? _statusBeginDate;
		private DateTime? _dueBackDate;
		private string _memberID;
		private int? _renewalCount;

		#region Public Properties

		public string BibID
		{
			get { return _bibID; }
			set { _bibID = value; }
		}

		public int? CopyID
		{
			get { return _copyID; }
			set { _copyID = value; }
		}

		public string StatusCD
		{
			get { return _statusCD; }
			set { _statusCD = value; }
		}

		public DateTime? StatusBeginDate
		{
			get { return _statusBeginDate; }
			set { _statusBeginDate = value; }
		}

		public DateTime? DueBackDate
		{
			get { return _dueBackDate; }
			set { _dueBackDate = value; }
		}

		public string MemberID
		{
			get { return _memberID; }
			set { _memberID = value; }
		}

		public int? RenewalCount
		{
			get { return _renewalCount; }
			set { _renewalCount = value; }
		}

		#endregion

		#region Mapping Methods

		/// <summary>
		/// Adds the seven-column schema, then appends one row built from the current properties,
		/// writing DBNull for each null property. The column is named Status_CD, not StatusCD,
		/// matching what MapFrom reads.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME);
			ds.Tables[TABLE_NAME].Columns.Add("BibID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("CopyID", typeof(Int32));
			ds.Tables[TABLE_NAME].Columns.Add("Status_CD", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("StatusBeginDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("DueBackDate", typeof(DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("MemberID", typeof(String));
			ds.Tables[TABLE_NAME].Columns.Add("RenewalCount", typeof(Int32));
			// NewRow only takes the column schema; the row joins the table when Rows.Add runs at
			// the end.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (BibID == null)
				dr["BibID"] = DBNull.Value;
			else
				dr["BibID"] = BibID;

			if (CopyID == null)
				dr["CopyID"] = DBNull.Value;
			else
				dr["CopyID"] = CopyID;

			if (StatusCD == null)
				dr["Status_CD"] = DBNull.Value;
			else
				dr["Status_CD"] = StatusCD;

			if (StatusBeginDate == null)
				dr["StatusBeginDate"] = DBNull.Value;
			else
				dr["StatusBeginDate"] = StatusBeginDate;

			if (DueBackDate == null)
				dr["DueBackDate"] = DBNull.Value;
			else
				dr["DueBackDate"] = DueBackDate;

			if (MemberID == null)
				dr["MemberID"] = DBNull.Value;
			else
				dr["MemberID"] = MemberID;

			if (RenewalCount == null)
				dr["RenewalCount"] = DBNull.Value;
			else
				dr["RenewalCount"] = RenewalCount;

			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads each column by name, turning DBNull into null and anything else through Convert,
		/// so a CopyID cell holding the string "5" becomes 5. A row missing any of the seven
		/// columns makes the DataRow indexer throw.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			BibID = (dr["BibID"] == DBNull.Value) ? null : Convert.ToString(dr["BibID"]);
			CopyID = (dr["CopyID"] == DBNull.Value) ? null : (int?)Convert.ToInt32(dr["CopyID"]);
			StatusCD = (dr["Status_CD"] == DBNull.Value) ? null : Convert.ToString(dr["Status_CD"]);
			StatusBeginDate = (dr["StatusBeginDate"] == DBNull.Value) ? null : (DateTime?)Convert.ToDateTime(dr["StatusBeginDate"]);
			DueBackDate = (dr["DueBackDate"] == DBNull.Value) ? null : (DateTime?)Convert.ToDateTime(dr["DueBackDate"]);
			MemberID = (dr["MemberID"] == DBNull.Value) ? null : Convert.ToString(dr["MemberID"]);
			RenewalCount = (dr["RenewalCount"] == DBNull.Value) ? null : (int?)Convert.ToInt32(dr["RenewalCount"]);
		}

		/// <summary>
		/// Throws ApplicationException for a null DataSet and returns an empty array, never null,
		/// when the table has no rows. Otherwise it yields one object per row, in table row order.
		/// </summary>
		public static BiblioStatusHist[] MapFrom(DataSet ds)
		{
			List<BiblioStatusHist> biblioStatusHistList = new List<BiblioStatusHist>();

			if (ds == null)
				throw new
					ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return biblioStatusHistList.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new
					ApplicationException("Cannot find table [iLibrary].[BiblioStatus_Hist] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new
					ApplicationException("Table [iLibrary].[BiblioStatus_Hist] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				// A static member may call the protected instance MapFrom on a new instance of its
				// own class.
				BiblioStatusHist biblioStatusHist = new BiblioStatusHist();
				biblioStatusHist.MapFrom(dr);
				biblioStatusHistList.Add(biblioStatusHist);
			}

			return biblioStatusHistList.ToArray();
		}

		#endregion

		#region Insert Methods

		/// <summary>
		/// The values are matched by position to the procedure's parameters, so the argument order
		/// must follow the order the procedure declares. The scalar result is discarded.
		/// </summary>
		public void Insert(string bibID, int? copyID, string statusCD, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount, DbTransaction transaction)
		{

			Database database = DatabaseFactory.CreateDatabase();

            const string sqlCommand = "[iLibrary].BiblioStatusHist_INSERT";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, bibID, copyID, statusCD, statusBeginDate, dueBackDate, memberID, renewalCount);

            // With a transaction the command is enlisted in it and commits or rolls back with the
            // caller's other work; without one it runs on its own.
            if (transaction == null)
                database.ExecuteScalar(dbCommand);
            else
                database.ExecuteScalar(dbCommand, transaction);
			
		}

		/// <summary>
		/// Flagged as the default Insert method for data-source designers; it runs without a
		/// transaction.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string bibID, int? copyID, string statusCD, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount)
		{
			Insert(
				bibID, 
				copyID, 
				statusCD, 
				statusBeginDate, 
				dueBackDate, 
				memberID, 
				renewalCount, 
				null);
		}

		/// <summary>
		/// Writes the instance's current property values.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			Insert(
				BibID, 
				CopyID, 
				StatusCD, 
				StatusBeginDate, 
				DueBackDate, 
				MemberID, 
				RenewalCount, 
				transaction);
		}

		/// <summary>
		/// Same as Insert(transaction) with no transaction.
		/// </summary>
		public void Insert()
		{
			Insert(
				null);
		}

		#endregion

		#region Search Methods

		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static BiblioStatusHist[] Search(string bibID, int? copyID, string statusCD, DateTime? statusBeginDate, DateTime? dueBackDate, string memberID, int? renewalCount)
		{

			Database database = DatabaseFactory.CreateDatabase();

            const string sqlCommand = "[iLibrary].BiblioStatusHist_SEARCH";

            DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, bibID, copyID, statusCD, statusBeginDate, dueBackDate, memberID, renewalCount);

			DataSet ds = database.ExecuteDataSet(dbCommand);
			// ExecuteDataSet names the first result table "Table", so it is renamed here so that
			// MapFrom, which looks tables up by TABLE_NAME, can find it.
			ds.Tables[0].TableName = TABLE_NAME;

			return MapFrom(ds);
		}


		/// <summary>
		/// Copies every property of searchObject into the arguments, so a null searchObject throws
		/// NullReferenceException.
		/// </summary>
		public static BiblioStatusHist[] Search(BiblioStatusHist searchObject)
		{
			return
				Search(searchObject.BibID, searchObject.CopyID, searchObject.StatusCD, searchObject.StatusBeginDate, searchObject.DueBackDate, searchObject.MemberID, searchObject.RenewalCount);
		}

		/// <summary>
		/// Flagged as the default Select method for designers; it passes null for all seven
		/// criteria.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static BiblioStatusHist[] Search()
		{
			return
				Search(null, null, null, null, null, null, null);
		}

		#endregion
	}
}
