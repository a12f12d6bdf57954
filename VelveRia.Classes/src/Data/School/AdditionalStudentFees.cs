/*
 * Maps one row of the [myfinance].[AdditionalStudentFees] table to a serializable object and runs
 * its reads and writes through stored procedures named after the table, using the Enterprise
 * Library Database returned by DatabaseFactory. Each property mirrors one column, with null
 * standing for DBNull. MapFrom(DataRow) fills the properties from a result row, and MapTo builds a
 * one-row DataSet from them. Get and Search read through the SELECT and SEARCH procedures, Insert
 * and Delete pass values by position, and Update either sets discovered parameters by name or
 * pushes a MapTo DataSet through UpdateDataSet. Most operations have an overload taking a
 * DbTransaction, where null means the command runs without one.
 */
namespace VelveRia.Classes.Data.School
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.Data.Common;
	using Microsoft.Practices.EnterpriseLibrary.Data;

	/// <summary>
	/// This object exposes data from the [myfinance].AdditionalStudentFees table.
	/// </summary>
	[Serializable]
	[DataObjectAttribute(true)]
	public class AdditionalStudentFees
	{
		/// <summary>
		/// Used as the DataTable name inside DataSets and as the table argument to UpdateDataSet,
		/// so Get and Search rename their result table to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[myfinance].[AdditionalStudentFees]";

		/// <summary>
		/// Together with _studentID, _schoolID and _termID this forms the four-part key that Get
		/// and Delete pass to their procedures.
		/// </summary>
		private string _addFeesID;
		private string _studentID;
		private string _schoolID;
		private string _termID;
		/// <summary>
		/// Nullable so that a DBNull amount or credit flag comes back as null instead of 0 or
		/// false.
		/// </summary>
		private double? _amount;
		private string _itemName;
		private bool? _credit;

		/// <summary>
		/// The AddFeesID column.
		/// </summary>
		public string AddFeesID
		{
			set { _addFeesID = value ; }
			get { return _addFeesID ; }
		}

		/// <summary>
		/// The StudentID column.
		/// </summary>
		public string StudentID
		{
			set { _studentID = value ; }
			get { return _studentID ; }
		}

		/// <summary>
		/// The SchoolID column.
		/// </summary>
		public string SchoolID
		{
			set { _schoolID = value ; }
			get { return _schoolID ; }
		}

		/// <summary>
		/// The TermID column.
		/// </summary>
		public string TermID
		{
			set { _termID = value ; }
			get { return _termID ; }
		}

		/// <summary>
		/// The Amount column.
		/// </summary>
		public double? Amount
		{
			set { _amount = value ; }
			get { return _amount ; }
		}

		/// <summary>
		/// The ItemName column.
		/// </summary>
		public string ItemName
		{
			set { _itemName = value ; }
			get { return _itemName ; }
		}

		/// <summary>
		/// The Credit column.
		/// </summary>
		public bool? Credit
		{
			set { _credit = value ; }
			get { return _credit ; }
		}

		/// <summary>
		/// Maps data to the specified <see cref="DataSet"/>
		/// </summary>
		/// <param name="ds">
		/// A <see cref="DataSet"/> that receives the data of the [myfinance].AdditionalStudentFees table.
		/// </param>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)
				ds = new DataSet() ;
			if (ds.Tables[TABLE_NAME] == null)
				ds.Tables.Add(TABLE_NAME) ;

			// Columns are added without checking, so the table must not already contain them; a
			// second MapTo into the same DataSet makes Columns.Add throw DuplicateNameException.
			ds.Tables[TABLE_NAME].Columns.Add("AddFeesID" , typeof(string)) ;
			ds.Tables[TABLE_NAME].Columns.Add("StudentID" , typeof(string)) ;
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID" , typeof(string)) ;
			ds.Tables[TABLE_NAME].Columns.Add("TermID" , typeof(string)) ;
			ds.Tables[TABLE_NAME].Columns.Add("Amount" , typeof(double)) ;
			ds.Tables[TABLE_NAME].Columns.Add("ItemName" , typeof(string)) ;
			ds.Tables[TABLE_NAME].Columns.Add("Credit" , typeof(bool)) ;

			// Each null property is written as DBNull.Value, and nullable Amount and Credit are
			// stored as their underlying double and bool.
			DataRow rowTABLE_NAME = ds.Tables[TABLE_NAME].NewRow() ;
			if (AddFeesID == null)
				rowTABLE_NAME["AddFeesID"] = DBNull.Value ;
			else
				rowTABLE_NAME["AddFeesID"] = AddFeesID ;
			if (StudentID == null)
				rowTABLE_NAME["StudentID"] = DBNull.Value ;
			else
				rowTABLE_NAME["StudentID"] = StudentID ;
			if (SchoolID == null)
				rowTABLE_NAME["SchoolID"] = DBNull.Value ;
			else
				rowTABLE_NAME["SchoolID"] = SchoolID ;
			if (TermID == null)
				rowTABLE_NAME["TermID"] = DBNull.Value ;
			else
				rowTABLE_NAME["TermID"] = TermID ;
			if (Amount == null)
				rowTABLE_NAME["Amount"] = DBNull.Value ;
			else
				rowTABLE_NAME["Amount"] = Amount ;
			if (ItemName == null)
				rowTABLE_NAME["ItemName"] = DBNull.Value ;
			else
				rowTABLE_NAME["ItemName"] = ItemName ;
			if (Credit == null)
				rowTABLE_NAME["Credit"] = DBNull.Value ;
			else
				rowTABLE_NAME["Credit"] = Credit ;
			// The row enters the table in the Added state, which Update(DbTransaction) resets
			// before sending it.
			ds.Tables[TABLE_NAME].Rows.Add(rowTABLE_NAME) ;
		}

		/// <summary>
		/// Maps the data in the specified <see cref="DataRow"/> to the current instance of the <see cref="AdditionalStudentFees"/> class.
		/// </summary>
		/// <param name="dr">The data row containing the data.</param>
		protected void MapFrom(DataRow dr)
		{
			// Each column is tested against DBNull before conversion because the Convert methods
			// do not turn DBNull into a number or bool; every named column must exist in the row
			// or the indexer throws.
			if (dr["AddFeesID"] == DBNull.Value)
				AddFeesID = null ;
			else
				AddFeesID = Convert.ToString(dr["AddFeesID"]) ;
			if (dr["StudentID"] == DBNull.Value)
				StudentID = null ;
			else
				StudentID = Convert.ToString(dr["StudentID"]) ;
			if (dr["SchoolID"] == DBNull.Value)
				SchoolID = null ;
			else
				SchoolID = Convert.ToString(dr["SchoolID"]) ;
			if (dr["TermID"] == DBNull.Value)
				TermID = null ;
			else
				TermID = Convert.ToString(dr["TermID"]) ;
			if (dr["Amount"] == DBNull.Value)
				Amount = null ;
			else
				Amount = Convert.ToDouble(dr["Amount"]) ;
			if (dr["ItemName"] == DBNull.Value)
				ItemName = null ;
			else
				ItemName = Convert.ToString(dr["ItemName"]) ;
			if (dr["Credit"] == DBNull.Value)
				Credit = null ;
			else
				Credit = Convert.ToBoolean(dr["Credit"]) ;
		}

		/// <summary>
		/// Returns an array of <see cref="AdditionalStudentFees"/> objects that represents the data in the specified <see cref="DataSet"/>.
		/// </summary>
		/// <param name="ds">The dataset containing the data.</param>
		public static AdditionalStudentFees[] MapFrom(DataSet ds)
		{
			System.Collections.Generic.List<AdditionalStudentFees> alAdditionalStudentFees = new System.Collections.Generic.List<AdditionalStudentFees>();
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.") ;

			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return alAdditionalStudentFees.ToArray() ;

			if (ds.Tables[TABLE_NAME] == null)
				throw new System.ApplicationException("Cannot find table [myfinance].[AdditionalStudentFees] in DataSet.") ;
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new System.ApplicationException("Table [myfinance].[AdditionalStudentFees] is empty.") ;

			// One new object per row, in row order, so a table with three rows yields an array of
			// three objects.
			foreach(DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				AdditionalStudentFees objAdditionalStudentFees = new AdditionalStudentFees();
				objAdditionalStudentFees.MapFrom(dr) ;
				alAdditionalStudentFees.Add(objAdditionalStudentFees) ;
			}
			return alAdditionalStudentFees.ToArray() ;
		}

		/// <summary>
		/// Loads and returns an instance of <see cref="AdditionalStudentFees"/> from the database for the given primary key.
		/// </summary>
		/// <param name="addFeesID">The AddFeesID column.</param>
		/// <param name="studentID">The StudentID column.</param>
		/// <param name="schoolID">The SchoolID column.</param>
		/// <param name="termID">The TermID column.</param>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static AdditionalStudentFees Get( string addFeesID, string studentID, string schoolID, string termID )
		{
			AdditionalStudentFees objAdditionalStudentFees = new AdditionalStudentFees();
			// CreateDatabase with no name returns the default database from configuration.
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_SELECT" ;

			// Passing values to GetStoredProcCommand discovers the procedure's parameters and
			// assigns these values in order, so the argument order must match the SELECT
			// procedure's parameter order.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, addFeesID, studentID, schoolID, termID );

			DataSet dataSet = database.ExecuteDataSet(dbCommand) ;

			// A missing row is reported by exception rather than a null return, and only the first
			// row is mapped when several come back.
			if (dataSet == null || dataSet.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get AdditionalStudentFees ID:" + addFeesID.ToString() + studentID.ToString() + schoolID.ToString() + termID.ToString() + " from Database.") ;

			dataSet.Tables[0].TableName = TABLE_NAME ;
			objAdditionalStudentFees.MapFrom(dataSet.Tables[0].Rows[0]) ;
			return objAdditionalStudentFees ;
		}

		/// <summary>
		/// Performs an insert of the given data to the database.
		/// </summary>
		public void Insert(string addFeesID, string studentID, string schoolID, string termID, double? amount, string itemName, bool? credit, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_INSERT" ;

			// Values are matched to the INSERT procedure's parameters by position, so the order
			// from addFeesID to credit must match its declaration.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, addFeesID, studentID, schoolID, termID, amount, itemName, credit);

			// The scalar result is discarded; with a transaction the insert joins it, otherwise
			// the Database runs it on its own connection.
			if (transaction == null)
				database.ExecuteScalar( dbCommand) ;
			else
				database.ExecuteScalar( dbCommand, transaction) ;
		}

		/// <summary>
		/// Default Insert for data-source controls; it runs outside any transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert( string addFeesID, string studentID, string schoolID, string termID, double? amount, string itemName, bool? credit )
		{
			Insert( addFeesID, studentID, schoolID, termID, amount, itemName, credit, (System.Data.Common.DbTransaction)null) ;
		}

		public void Insert( System.Data.Common.DbTransaction transaction )
		{
			// Inserts the values currently held in this instance's properties.
			Insert( AddFeesID, StudentID, SchoolID, TermID, Amount, ItemName, Credit, transaction) ;
		}

		public void Insert()
		{
			Insert(null as System.Data.Common.DbTransaction) ;
		}

		/// <summary>
		/// Updates the corresponding row in the database with the given data using
		/// a <see cref="DbTransaction"/>.
		/// </summary>
		/// <param name="transaction">
		/// The <see cref="DbTransaction"/> to use when executing updates to the database.
		/// </param>
		public static void Update(string addFeesID, string studentID, string schoolID, string termID, double? amount, string itemName, bool? credit, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_UPDATE" ;

			// Unlike the positional overloads, this discovers the parameters and sets each one by
			// name, so the UPDATE procedure must declare exactly these names.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand) ;
			database.DiscoverParameters(dbCommand) ;
			dbCommand.Parameters["@addFeesID"].Value = addFeesID;
			dbCommand.Parameters["@studentID"].Value = studentID;
			dbCommand.Parameters["@schoolID"].Value = schoolID;
			dbCommand.Parameters["@termID"].Value = termID;
			// Only the three non-key values are coalesced, turning null into DBNull.Value so that
			// the parameter is sent as SQL NULL.
			dbCommand.Parameters["@amount"].Value = (object)amount ?? DBNull.Value;
			dbCommand.Parameters["@itemName"].Value = (object)itemName ?? DBNull.Value;
			dbCommand.Parameters["@credit"].Value = (object)credit ?? DBNull.Value;
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand) ;
			else
				database.ExecuteNonQuery(dbCommand, transaction) ;
		}

		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string addFeesID, string studentID, string schoolID, string termID, double? amount, string itemName, bool? credit)
		{
			Update(addFeesID, studentID, schoolID, termID, amount, itemName, credit, null as DbTransaction) ;
		}
		public static void Update(AdditionalStudentFees additionalStudentFees)
		{
			// Delegates to the instance Update, which sends the object's current property values.
			additionalStudentFees.Update() ;
		}
		public static void Update(AdditionalStudentFees additionalStudentFees, System.Data.Common.DbTransaction transaction)
		{
			additionalStudentFees.Update(transaction) ;
		}

		public void Update(System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_UPDATE" ;

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand) ;
			database.DiscoverParameters(dbCommand) ;
			// SourceColumn ties each discovered parameter to a column of the DataSet built by
			// MapTo, so UpdateDataSet reads the values from that row rather than from the
			// parameter's Value.
			dbCommand.Parameters["@addFeesID"].SourceColumn = "AddFeesID";
			dbCommand.Parameters["@studentID"].SourceColumn = "StudentID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@termID"].SourceColumn = "TermID";
			dbCommand.Parameters["@amount"].SourceColumn = "Amount";
			dbCommand.Parameters["@itemName"].SourceColumn = "ItemName";
			dbCommand.Parameters["@credit"].SourceColumn = "Credit";
			DataSet dataSet = new DataSet() ;
			// The DataSet is new, so MapTo creates exactly one table, and Tables[0] below is the
			// TABLE_NAME table holding the single row.
			this.MapTo(dataSet) ;
			// MapTo leaves the row Added; AcceptChanges makes it Unchanged and SetModified then
			// marks it Modified, so UpdateDataSet routes it to the update command, the only
			// command supplied here.
			dataSet.AcceptChanges() ;
			dataSet.Tables[0].Rows[0].SetModified() ;
			// UpdateBehavior.Standard is used without a transaction; with one, the transaction
			// overload applies.
			if (transaction == null)
				database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard) ;
			else
				database.UpdateDataSet(dataSet, TABLE_NAME, null, dbCommand, null, transaction) ;
		}

		public void Update()
		{
			Update(null as System.Data.Common.DbTransaction) ;
		}

		/// <summary>
		/// Deletes the row in the database that corresponds to the given key using
		/// a <see cref="DbTransaction"/>.
		/// </summary>
		/// <param name="transaction">
		/// The <see cref="DbTransaction"/> to use when executing delete from the database.
		/// </param>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string addFeesID, string studentID, string schoolID, string termID, System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_DELETE" ;

			// The four key values go to the DELETE procedure by position.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, addFeesID, studentID, schoolID, termID) ;
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction) ;
			else
				database.ExecuteNonQuery(dbCommand) ;
		}

		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string addFeesID, string studentID, string schoolID, string termID)
		{
			Delete(addFeesID, studentID, schoolID, termID, null as DbTransaction) ;
		}

		public void Delete(System.Data.Common.DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_DELETE" ;

			// Deletes using this instance's key properties.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, AddFeesID, StudentID, SchoolID, TermID) ;
			if (transaction != null)
				database.ExecuteNonQuery(dbCommand, transaction) ;
			else
				database.ExecuteNonQuery(dbCommand) ;
		}

		public void Delete()
		{
			Delete(null as System.Data.Common.DbTransaction) ;
		}

		/// <summary>
		/// Loads a collection of <see cref="AdditionalStudentFees"/> objects from the database matching the given values.
		/// </summary>
		/// <param name="addFeesID">The AddFeesID column.</param>
		/// <param name="studentID">The StudentID column.</param>
		/// <param name="schoolID">The SchoolID column.</param>
		/// <param name="termID">The TermID column.</param>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static AdditionalStudentFees[] Search(string addFeesID, string studentID, string schoolID, string termID, double? amount, string itemName, bool? credit)
		{
			Database database = DatabaseFactory.CreateDatabase() ;
			string sqlCommand = "[myfinance].AdditionalStudentFees_SEARCH" ;

			// All seven values are sent by position; which of them act as filters, and how nulls
			// are treated, is decided by the SEARCH procedure.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, addFeesID, studentID, schoolID, termID, amount, itemName, credit ) ;
			DataSet dataSet = database.ExecuteDataSet(dbCommand) ;

			// Renamed so that MapFrom(DataSet), which looks the table up by TABLE_NAME, finds the
			// result.
			dataSet.Tables[0].TableName = TABLE_NAME ;
			return MapFrom(dataSet) ;
		}

		public static AdditionalStudentFees[] Search(AdditionalStudentFees searchObject)
		{
			// Uses a partly filled object as the search criteria.
			return Search( searchObject.AddFeesID, searchObject.StudentID, searchObject.SchoolID, searchObject.TermID, searchObject.Amount, searchObject.ItemName, searchObject.Credit ) ;
		}

		/// <summary>
		/// Default Select for data-source controls, passing null for every criterion.
		/// </summary>
		[System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static AdditionalStudentFees[] Search( )
		{
			return Search( null, null, null, null, null, null, null ) ;
		}
	}
}
