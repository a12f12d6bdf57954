/*
 * Moves itemized balance-forward records, keyed by student, school and fees item, between plain
 * objects and stored procedures in the myfinance schema. Select and search results have their
 * first table renamed to TABLE_NAME, and MapFrom turns each row into an object, with DBNull
 * becoming null. Inserts, deletes and the static update send values to their procedures directly.
 * The instance update builds a one-row DataSet with MapTo and pushes it through UpdateDataSet.
 * Every call creates the default database, and the write methods can join a caller's
 * DbTransaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Serializable allows runtime serialization; DataObject and the DataObjectMethod tags expose
	/// the methods to data-source designers, with true marking the default of each kind.
	/// </summary>
	[Serializable()]
	[DataObject]
	public class ItemizedBalanceForward
	{
		#region Private Variables

		private string _studentID;
		private string _schoolID;
		private string _feesItemID;
		private string _itemDesc;
		/// <summary>
		/// Nullable so that an absent amount is stored and read back as DBNull, not zero.
		/// </summary>
		private Nullable<double> _amount;

		#endregion

		#region Public Properties

		public string StudentID
		{
			get { return _studentID; }
			set { _studentID = value; }
		}

		public string SchoolID
		{
			get { return _schoolID; }
			set { _schoolID = value; }
		}

		public string FeesItemID
		{
			get { return _feesItemID; }
			set { _feesItemID = value; }
		}

		public string ItemDesc
		{
			get { return _itemDesc; }
			set { _itemDesc = value; }
		}

		public Nullable<double> Amount
		{
			get { return _amount; }
			set { _amount = value; }
		}

		/// <summary>
		/// Creates a TABLE_NAME table whose columns carry the property names that
		/// Update(DbTransaction) binds through SourceColumn, then adds one row of this object's
		/// values. Columns are added unconditionally, so the DataSet must not already hold them;
		/// Update always passes a new one.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet();

			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);

			ds.Tables[TABLE_NAME].Columns.Add("StudentID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FeesItemID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("ItemDesc", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Amount", typeof(double));

			DataRow dr = ds.Tables[TABLE_NAME].NewRow();

			if (this.StudentID == null)
				dr["StudentID"] = System.DBNull.Value;
			else
				dr["StudentID"] = this.StudentID;
			if (this.SchoolID == null)
				dr["SchoolID"] = System.DBNull.Value;
			else
				dr["SchoolID"] = this.SchoolID;
			if (this.FeesItemID == null)
				dr["FeesItemID"] = System.DBNull.Value;
			else
				dr["FeesItemID"] = this.FeesItemID;
			if (this.ItemDesc == null)
				dr["ItemDesc"] = System.DBNull.Value;
			else
				dr["ItemDesc"] = this.ItemDesc;
			// An Amount of null is stored as DBNull; 150.25 is stored as the double 150.25.
			if (this.Amount == null)
				dr["Amount"] = System.DBNull.Value;
			else
				dr["Amount"] = this.Amount;

			// The row enters the table in the Added state.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Reads each column by name into its property: DBNull gives null, and other values go
		/// through Convert, so a decimal 150.25 in Amount becomes the double 150.25.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			this.StudentID = (dr["StudentID"] == System.DBNull.Value) ? this.StudentID = null : this.StudentID = Convert.ToString(dr["StudentID"]);
			this.SchoolID = (dr["SchoolID"] == System.DBNull.Value) ? this.SchoolID = null : this.SchoolID = Convert.ToString(dr["SchoolID"]);
			this.FeesItemID = (dr["FeesItemID"] == System.DBNull.Value) ? this.FeesItemID = null : this.FeesItemID = Convert.ToString(dr["FeesItemID"]);
			this.ItemDesc = (dr["ItemDesc"] == System.DBNull.Value) ? this.ItemDesc = null : this.ItemDesc = Convert.ToString(dr["ItemDesc"]);
			this.Amount = (dr["Amount"] == System.DBNull.Value) ? this.Amount = null : this.Amount = Convert.ToDouble(dr["Amount"]);
		}

		/// <summary>
		/// Returns one object per row of the table named TABLE_NAME, in row order. The table must
		/// already carry that name, as Search arranges. A null DataSet throws ApplicationException,
		/// and a table with no rows gives an empty array.
		/// </summary>
		public static ItemizedBalanceForward[] MapFrom(DataSet ds)
		{
			List<ItemizedBalanceForward> m = new List<ItemizedBalanceForward>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return m.ToArray();

			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [myfinance].[ItemizedBalanceForward] in DataSet.");

			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [myfinance].[ItemizedBalanceForward] is empty.");

			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				ItemizedBalanceForward t = new ItemizedBalanceForward();

				t.MapFrom(dr);
				m.Add(t);
			}

			return m.ToArray();
		}

		#endregion

		#region GET Methods

		/// <summary>
		/// Note that the key order here is studentID, schoolID, feesItemID. These values go to
		/// ItemizedBalanceForward_SELECT by position, so they must match the procedure's parameter
		/// order. The first row alone is mapped, and an empty result throws ApplicationException
		/// with the three keys joined together.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ItemizedBalanceForward Get(string studentID, string schoolID, string feesItemID)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			if ((ds == null) || (ds.Tables[0].Rows.Count == 0))
				throw new ApplicationException("Could not get ItemizedBalanceForward ID:" + studentID.ToString() + schoolID.ToString() + feesItemID.ToString() + " from Database.");

			ds.Tables[0].TableName = TABLE_NAME;
			ItemizedBalanceForward t = new ItemizedBalanceForward();
			t.MapFrom(ds.Tables[0].Rows[0]);

			return t;
		}

		#endregion

		#region INSERT Methods

		/// <summary>
		/// Inserts the arguments, not this object's properties, through
		/// ItemizedBalanceForward_INSERT in positional order. The scalar result is ignored, and a
		/// given transaction is left for the caller to finish.
		/// </summary>
		public void Insert(string studentID, string schoolID, string feesItemID, string itemDesc, Nullable<double> amount, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID, itemDesc, amount);

			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string studentID, string schoolID, string feesItemID, string itemDesc, Nullable<double> amount)
		{
			this.Insert(studentID, schoolID, feesItemID, itemDesc, amount, null);
		}

		/// <summary>
		/// Inserts using this object's current properties.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			this.Insert(this.StudentID, this.SchoolID, this.FeesItemID, this.ItemDesc, this.Amount, transaction);
		}

		public void Insert()
		{
			this.Insert((DbTransaction)null);
		}

		#endregion

		#region UPDATE Methods

		/// <summary>
		/// DiscoverParameters loads the procedure's parameter list so the values can be set by
		/// name. Every name used must exist on the procedure, or the parameter indexer throws.
		/// </summary>
		public static void Update(string studentID, string schoolID, string feesItemID, string itemDesc, Nullable<double> amount, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@studentID"].Value = (object)studentID ?? System.DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? System.DBNull.Value;
			dbCommand.Parameters["@feesItemID"].Value = (object)feesItemID ?? System.DBNull.Value;
			dbCommand.Parameters["@itemDesc"].Value = (object)itemDesc ?? System.DBNull.Value;
			// Casting to object first lets ?? see a null amount: null sends DBNull.Value, and 40.5
			// sends 40.5.
			dbCommand.Parameters["@amount"].Value = (object)amount ?? System.DBNull.Value;

			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string studentID, string schoolID, string feesItemID, string itemDesc, Nullable<double> amount)
		{
			ItemizedBalanceForward.Update(studentID, schoolID, feesItemID, itemDesc, amount, null);
		}

		/// <summary>
		/// The argument must not be null, because the work is done by its instance Update.
		/// </summary>
		public static void Update(ItemizedBalanceForward itemizedBalanceForward)
		{
			itemizedBalanceForward.Update();
		}

		public static void Update(ItemizedBalanceForward itemizedBalanceForward, DbTransaction transaction)
		{
			itemizedBalanceForward.Update(transaction);
		}

		/// <summary>
		/// Updates through a data adapter. Each parameter's SourceColumn names a column that MapTo
		/// creates, and UpdateDataSet runs the update command for each Modified row, here exactly
		/// one. Insert and delete commands are null, so no row may be in another changed state.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);

			database.DiscoverParameters(dbCommand);

			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@feesItemID"].SourceColumn = "FeesItemID";
			dbCommand.Parameters["@itemDesc"].SourceColumn = "ItemDesc";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";

			DataSet ds =  new DataSet();
			this.MapTo(ds);
			// SetModified works only on an Unchanged row, so AcceptChanges first turns the Added
			// row into Unchanged. Then Tables[0], the only table, has its row marked for the
			// update command.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();

			// Without a transaction UpdateBehavior.Standard is used; with one, the update runs
			// inside it.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update((DbTransaction)null);
		}

		#endregion

		#region DELETE Methods

		/// <summary>
		/// Deletes the record matching the three key values, which are passed by position in the
		/// order studentID, schoolID, feesItemID.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string studentID, string schoolID, string feesItemID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID);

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
		public static void Delete(string studentID, string schoolID, string feesItemID)
		{
			Delete(studentID, schoolID, feesItemID, null);
		}

		/// <summary>
		/// Deletes by this object's StudentID, SchoolID and FeesItemID.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, this.StudentID, this.SchoolID, this.FeesItemID);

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

		#region SEARCH Methods

		/// <summary>
		/// Runs ItemizedBalanceForward_SEARCH with all five fields in positional order. The first
		/// result table is renamed to TABLE_NAME before MapFrom(DataSet) looks it up by that name.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, false)]
		public static ItemizedBalanceForward[] Search(string studentID, string schoolID, string feesItemID, string itemDesc, Nullable<double> amount)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[myfinance].ItemizedBalanceForward_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, studentID, schoolID, feesItemID, itemDesc, amount);
			DataSet ds = database.ExecuteDataSet(dbCommand);

			ds.Tables[0].TableName = TABLE_NAME;
			return ItemizedBalanceForward.MapFrom(ds);
		}

		public static ItemizedBalanceForward[] Search(ItemizedBalanceForward searchObject)
		{
			return ItemizedBalanceForward.Search(searchObject.StudentID, searchObject.SchoolID, searchObject.FeesItemID, searchObject.ItemDesc, searchObject.Amount);
		}

		/// <summary>
		/// Default Select for data-source controls; it passes null for all five fields.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Select, true)]
		public static ItemizedBalanceForward[] Search()
		{
			return ItemizedBalanceForward.Search(null, null, null, null, null);
		}

		#endregion

		/// <summary>
		/// Names the DataTable in DataSets built or read here and the source table given to
		/// UpdateDataSet. As a static initializer it is assigned before first use, even though it
		/// is declared last.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[ItemizedBalanceForward]";
	}
} // END NAMESPACE
