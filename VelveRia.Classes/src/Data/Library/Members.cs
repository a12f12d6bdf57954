/*
 * Maps rows of the [iLibrary].[Members] table to objects with nine fields, and runs that table's
 * stored procedures to select, insert, update, delete and search. Each method that reaches the
 * database makes a new Enterprise Library Database from DatabaseFactory's default configuration.
 * Reads use ExecuteDataSet, rename the first result table to TABLE_NAME, and copy each row into a
 * new object through MapFrom. Writes either pass values as positional procedure arguments or bind
 * named parameters found by DiscoverParameters. The instance Update builds a one-row DataSet with
 * MapTo and lets UpdateDataSet push it through the update procedure. Most operations have a
 * DbTransaction overload, and passing null runs them without a transaction.
 */
using System;
using System.Data;
using System.Data.SqlClient;

using System.Data.Common;
using System.Collections.Generic;

using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
	/// <summary>
	/// Provides strongly-typed methods for retrieving, inserting, updating and deleting 
	/// records via a collection of Members objects.<br/>
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DataObjectAttribute()]
	public class Members  
	{
		
		#region Variable Declarations
		/// <summary>
		/// The backing fields hold one member record; a null string or a null _isApproved stands
		/// for a database NULL, since MapTo and MapFrom convert between null and DBNull.Value.
		/// </summary>
		private string _memberID;
		private string _memberType;
		private string _firstName;
		private string _lastName;
		private string _otherName;
		private string _email;
		private string _mailAddress;
		private string _phone;
		private bool? _isApproved;
		
		#endregion
		
		#region Properties
		public string MemberID
		{
			get { return _memberID; }
			set 
			{ 
				_memberID = value;
				
			}
		}
		
		public string MemberType
		{
			get { return _memberType; }
			set 
			{ 
				_memberType = value;
				
			}
		}
		
		public string FirstName
		{
			get { return _firstName; }
			set 
			{ 
				_firstName = value;
				
			}
		}
		
		public string LastName
		{
			get { return _lastName; }
			set 
			{ 
				_lastName = value;
				
			}
		}
		
		public string OtherName
		{
			get { return _otherName; }
			set 
			{ 
				_otherName = value;
				
			}
		}
		
		public string Email
		{
			get { return _email; }
			set 
			{ 
				_email = value;
				
			}
		}
		
		public string MailAddress
		{
			get { return _mailAddress; }
			set 
			{ 
				_mailAddress = value;
				
			}
		}
		
		public string Phone
		{
			get { return _phone; }
			set 
			{ 
				_phone = value;
				
			}
		}
		
		public bool? IsApproved
		{
			get { return _isApproved; }
			set 
			{ 
				_isApproved = value;
				
			}
		}
		
		#endregion
		
		#region TABLE_NAME
		/// <summary>
		/// The DataSet table name shared by MapTo, MapFrom(DataSet) and UpdateDataSet; read methods
		/// rename the procedure's first result table to it before mapping.
		/// </summary>
		private static readonly string TABLE_NAME = "[iLibrary].[Members]";
		#endregion
		
		#region MapTo
		/// <summary>
		/// Copies the current property values into a new row of the TABLE_NAME table, adding the
		/// table and its nine columns first; Update(DbTransaction) passes a fresh DataSet, so they
		/// are created once.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			if (ds == null)	ds = new DataSet();
			if (ds.Tables["TABLE_NAME"] == null) ds.Tables.Add(TABLE_NAME);
		
			// Column names match the SourceColumn values set in Update(DbTransaction), which is
			// how the adapter finds each parameter's value in the row.
			ds.Tables[TABLE_NAME].Columns.Add("MemberID", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("MemberType", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("FirstName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("LastName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("OtherName", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("MailAddress", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("Phone", typeof(string));
			ds.Tables[TABLE_NAME].Columns.Add("IsApproved", typeof(bool));
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// Null properties are stored as DBNull.Value so the row holds a database NULL; for
			// example, an unset OtherName reaches the update procedure as NULL.
			if (MemberID == null) dr["MemberID"] = DBNull.Value; else dr["MemberID"] = MemberID;
			if (MemberType == null) dr["MemberType"] = DBNull.Value; else dr["MemberType"] = MemberType;
			if (FirstName == null) dr["FirstName"] = DBNull.Value; else dr["FirstName"] = FirstName;
			if (LastName == null) dr["LastName"] = DBNull.Value; else dr["LastName"] = LastName;
			if (OtherName == null) dr["OtherName"] = DBNull.Value; else dr["OtherName"] = OtherName;
			if (Email == null) dr["Email"] = DBNull.Value; else dr["Email"] = Email;
			if (MailAddress == null) dr["MailAddress"] = DBNull.Value; else dr["MailAddress"] = MailAddress;
			if (Phone == null) dr["Phone"] = DBNull.Value; else dr["Phone"] = Phone;
			// A set IsApproved is boxed into the bool column; null becomes DBNull.Value like the
			// strings.
			if (IsApproved == null) dr["IsApproved"] = DBNull.Value; else dr["IsApproved"] = IsApproved;
			
			// The row enters the table in the Added state, and Update(DbTransaction) changes that
			// state before sending it.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}
		#endregion
		
		#region MapFrom
		/// <summary>
		/// Reads each column by name, turning DBNull.Value into null and any other value through
		/// Convert, so the row must carry all nine columns or the indexer throws.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			MemberID = (dr["MemberID"] == DBNull.Value) ? (string) null : Convert.ToString(dr["MemberID"]);
			MemberType = (dr["MemberType"] == DBNull.Value) ? (string) null : Convert.ToString(dr["MemberType"]);
			FirstName = (dr["FirstName"] == DBNull.Value) ? (string) null : Convert.ToString(dr["FirstName"]);
			LastName = (dr["LastName"] == DBNull.Value) ? (string) null : Convert.ToString(dr["LastName"]);
			OtherName = (dr["OtherName"] == DBNull.Value) ? (string) null : Convert.ToString(dr["OtherName"]);
			Email = (dr["Email"] == DBNull.Value) ? (string) null : Convert.ToString(dr["Email"]);
			MailAddress = (dr["MailAddress"] == DBNull.Value) ? (string) null : Convert.ToString(dr["MailAddress"]);
			Phone = (dr["Phone"] == DBNull.Value) ? (string) null : Convert.ToString(dr["Phone"]);
			// Convert.ToBoolean accepts a bit column's bool, and also numbers, where zero gives
			// false and any other value gives true.
			IsApproved = (dr["IsApproved"] == DBNull.Value) ? (bool?) null : Convert.ToBoolean(dr["IsApproved"]);
		}

		/// <summary>
		/// Returns an array of Members objects that are found in the first table of 
		/// the dataset.
		/// </summary>
		/// <returns>An array Members objects.</returns>
		public static Members[] MapFrom(DataSet ds)
		{
			// Collects one new object per row; the result keeps the table's row order.
			List<Members> alist = new List<Members>();
			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			
			// An empty result table returns an empty array here, so a search with no matches
			// yields zero elements rather than an exception.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0) 
				return alist.ToArray();
			
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [iLibrary].[Members] in DataSet.");
			
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [iLibrary].[Members] is empty.");
			
			// Each row is mapped into its own new instance through the protected row overload.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Members members = new Members();
				members.MapFrom(dr);
				alist.Add(members);
			}
			return alist.ToArray();
		}
		#endregion

		#region Methods

		#region Get
		/// <summary>
		/// Returns a Members object for the given MemberID.
		/// </summary>
		/// <returns>A Members object.</returns>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Members Get(string memberID)
		{
			// Passing memberID to GetStoredProcCommand makes Enterprise Library discover the
			// procedure's parameters and assign the value by position.
			DataSet ds = null;
			Database database = DatabaseFactory.CreateDatabase();			
			string sqlCommand = "[iLibrary].Members_SELECT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, memberID);
			ds = database.ExecuteDataSet(dbCommand);
			Members members = new Members();
			
			// A missing member is reported as an ApplicationException rather than a null return,
			// so callers must catch it.
			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Members ID:" + memberID.ToString() + " from Database.");
			
			ds.Tables[0].TableName = TABLE_NAME;
			// Only the first row is mapped; any further rows the procedure returns are ignored.
			members.MapFrom(ds.Tables[0].Rows[0]); // For procedures
			return members;
		}
		#endregion
		
		#region Insert
		/// <summary>
		/// The values are bound by position, so the argument order must match the parameter order
		/// declared by Members_INSERT; the value ExecuteScalar returns is discarded.
		/// </summary>
		public void Insert(string memberID, string memberType, string firstName, string lastName, string otherName, string email, string mailAddress, string phone, bool? isApproved, DbTransaction transaction)
		{
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_INSERT";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, memberID,memberType,firstName,lastName,otherName,email,mailAddress,phone,isApproved);
			if (transaction == null)
				database.ExecuteScalar(dbCommand);
			else
				database.ExecuteScalar(dbCommand, transaction);
		}
		/// <summary>
		/// The overloads chain down to the ten-argument version; the instance forms pass the
		/// object's own properties, so Insert() writes the current state without a transaction.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string memberID, string memberType, string firstName, string lastName, string otherName, string email, string mailAddress, string phone, bool? isApproved)
		{
			Insert(memberID, memberType, firstName, lastName, otherName, email, mailAddress, phone, isApproved, null);
		}
		
		public void Insert(DbTransaction transaction)
		{
			Insert(MemberID, MemberType, FirstName, LastName, OtherName, Email, MailAddress, Phone, IsApproved, transaction);
		}
		
		public void Insert()
		{
			Insert((DbTransaction) null);
		}
		#endregion
		#region Update
		/// <summary>
		/// Unlike Insert, parameters are bound by name after DiscoverParameters, so their order
		/// does not matter but each name must exist on the procedure or the indexer throws.
		/// </summary>
		public static void Update(string memberID, string memberType, string firstName, string lastName, string otherName, string email, string mailAddress, string phone, bool? isApproved, DbTransaction transaction)
		{
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@memberID"].Value = (object) memberID ?? DBNull.Value;
			dbCommand.Parameters["@memberType"].Value = (object) memberType ?? DBNull.Value;
			dbCommand.Parameters["@firstName"].Value = (object) firstName ?? DBNull.Value;
			dbCommand.Parameters["@lastName"].Value = (object) lastName ?? DBNull.Value;
			dbCommand.Parameters["@otherName"].Value = (object) otherName ?? DBNull.Value;
			dbCommand.Parameters["@email"].Value = (object) email ?? DBNull.Value;
			dbCommand.Parameters["@mailAddress"].Value = (object) mailAddress ?? DBNull.Value;
			dbCommand.Parameters["@phone"].Value = (object) phone ?? DBNull.Value;
			// Casting a null bool? to object gives null, which ?? turns into DBNull.Value; a value
			// is boxed as a plain bool.
			dbCommand.Parameters["@isApproved"].Value = (object) isApproved ?? DBNull.Value;
			// Without a transaction ExecuteNonQuery uses its own connection; with one it runs on
			// that transaction's connection.
			if (transaction == null)
				database.ExecuteNonQuery(dbCommand);
			else
				database.ExecuteNonQuery(dbCommand, transaction);
		}
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string memberID, string memberType, string firstName, string lastName, string otherName, string email, string mailAddress, string phone, bool? isApproved)
		{
			Update(memberID, memberType, firstName, lastName, otherName, email, mailAddress, phone, isApproved, null);
		}
		
		/// <summary>
		/// The static wrappers only forward to the instance Update on the given object.
		/// </summary>
		public static void Update(Members members)
		{
			members.Update();
		}
		
		public static void Update(Members members, DbTransaction transaction)
		{
			members.Update(transaction);
		}
		
		/// <summary>
		/// Instead of setting values, each parameter is tied to a DataRow column through
		/// SourceColumn, and UpdateDataSet copies the values from the row that MapTo builds.
		/// </summary>
		public void Update(DbTransaction transaction)
		{
			DataSet ds = null;
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@memberID"].SourceColumn = "MemberID";
			dbCommand.Parameters["@memberType"].SourceColumn = "MemberType";
			dbCommand.Parameters["@firstName"].SourceColumn = "FirstName";
			dbCommand.Parameters["@lastName"].SourceColumn = "LastName";
			dbCommand.Parameters["@otherName"].SourceColumn = "OtherName";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@mailAddress"].SourceColumn = "MailAddress";
			dbCommand.Parameters["@phone"].SourceColumn = "Phone";
			dbCommand.Parameters["@isApproved"].SourceColumn = "IsApproved";
			ds = new DataSet();
			MapTo(ds);
			// AcceptChanges turns the Added row into Unchanged and SetModified marks it Modified,
			// so UpdateDataSet sends it through dbCommand; the insert and delete commands are null
			// and are never needed.
			ds.AcceptChanges();
			ds.Tables[0].Rows[0].SetModified();
			// Without a transaction UpdateBehavior.Standard applies; the other overload runs the
			// update inside the caller's transaction.
			if (transaction == null)
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
			else
				database.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}
		
		public void Update()
		{
			Update((DbTransaction) null);
		}
		#endregion
		
		#region Delete
		/// <summary>
		/// memberID is the only positional argument to Members_DELETE.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string memberID, DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, memberID);
			if (transaction != null)
			{
				database.ExecuteNonQuery(dbCommand, transaction);
			}
			else
			{
				database.ExecuteNonQuery(dbCommand);
			}
		}
		
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string memberID)
		{
			Delete(memberID, null);
		}
		/// <summary>
		/// This does the same as the static form but with the object's own MemberID, so MemberID
		/// must be set first; no other property is sent.
		/// </summary>
		public void Delete(DbTransaction transaction)
		{
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_DELETE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, MemberID);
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
			Delete((DbTransaction) null);
		}
		#endregion
		
		#region Search
		/// <summary>
		/// All nine filters go to Members_SEARCH by position, and the procedure decides how null
		/// filters are treated; the result table is renamed so MapFrom(DataSet) finds it by
		/// TABLE_NAME.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Members[] Search(string memberID, string memberType, string firstName, string lastName, string otherName, string email, string mailAddress, string phone, bool? isApproved)
		{
			DataSet ds = null;
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, memberID,memberType,firstName,lastName,otherName,email,mailAddress,phone,isApproved);
			ds = database.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds); // For procedures
		}
		/// <summary>
		/// Reads the nine filters from searchObject's properties instead of from arguments;
		/// searchObject must not be null.
		/// </summary>
		public static Members[] Search(Members searchObject)
		{
			DataSet ds = null;
			
			Database database = DatabaseFactory.CreateDatabase();
			string sqlCommand = "[iLibrary].Members_SEARCH";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, searchObject.MemberID,searchObject.MemberType,searchObject.FirstName,searchObject.LastName,searchObject.OtherName,searchObject.Email,searchObject.MailAddress,searchObject.Phone,searchObject.IsApproved);
			ds = database.ExecuteDataSet(dbCommand);
			ds.Tables[0].TableName = TABLE_NAME;
			
			return MapFrom(ds); // For procedures
		}

		/// <summary>
		/// Calls the value overload with every filter null; the DataObjectMethod attribute marks
		/// this as the default select method for data-bound controls.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static Members[] Search()
		{
			return Search((string) null, (string) null, (string) null, (string) null, (string) null, (string) null, (string) null, (string) null, (bool?) null);
		}
		#endregion
		#endregion
	}
}
