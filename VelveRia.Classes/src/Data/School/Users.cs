/*
 * Maps one row of the [velveria].[Users] table to a plain object and runs the table's stored
 * procedures through the Enterprise Library Database class. Each property holds one column value,
 * and null (or a Nullable with no value) stands for database NULL in both directions. Get and
 * Search run SELECT and SEARCH procedures, rename the first result table to TABLE_NAME and turn
 * rows into objects through the two MapFrom methods. Insert and Delete pass values to their
 * procedures by position. Update either sets named parameters directly or, from an instance,
 * builds a one-row DataSet with MapTo, marks it modified and lets UpdateDataSet read parameter
 * values from its columns. Every call creates its own Database from the default configuration, and
 * a null DbTransaction means the command runs outside any transaction.
 */
using System;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Collections.Generic;

namespace VelveRia.Classes.Data.School
{
	/// <summary>
	/// Serializable lets instances be copied by the runtime's serializers. DataObject lets
	/// design-time data source tools list this class, and the DataObjectMethod attributes on the
	/// methods below mark the default Select, Insert, Update and Delete entries for them.
	/// </summary>
	[Serializable]
	[System.ComponentModel.DataObject]
	public class Users
	{
		#region Properties
		/// <summary>
		/// This is the name given to the DataTable in every DataSet this class builds or reads. Get
		/// and Search rename their first result table to it so that MapFrom(DataSet) finds the
		/// rows. Update passes it to UpdateDataSet as the table to write.
		/// </summary>
		private static readonly string TABLE_NAME = "[velveria].[Users]";

		/// <summary>
		/// Each of these 25 fields backs one property and one column of the same name, in the order
		/// MapTo adds the columns. Only UserID is used alone: it is the key Get and Delete send to
		/// their procedures.
		/// </summary>
		private string _userID;
		/// <summary>
		/// The column for this field is spelled "PKID" in MapTo, MapFrom and the Update
		/// source-column mapping, while the property is Pkid. Code that indexes rows must use the
		/// column spelling.
		/// </summary>
		private Nullable<Guid> _pkid;
		private string _schoolID;
		private string _profileID;
		private string _userName;
		private string _email;
		private string _comment;
		private string _password;
		private string _passwordQuestion;
		private string _passwordAnswer;
		private Nullable<bool> _isApproved;
		private Nullable<DateTime> _lastActivityDate;
		private Nullable<DateTime> _lastLoginDate;
		private Nullable<DateTime> _lastPasswordChangedDate;
		private Nullable<DateTime> _creationDate;
		private Nullable<bool> _isOnline;
		private Nullable<bool> _isLockedOut;
		private Nullable<DateTime> _lastLockedOutDate;
		private Nullable<int> _failedPasswordAttemptCount;
		private Nullable<DateTime> _failedPasswordAttemptWindowStart;
		private Nullable<int> _failedPasswordAnswerAttemptCount;
		private Nullable<DateTime> _failedPasswordAnswerAttemptWindowStart;
		private string _subGroup;
		private string _hallID;
		private string _libraryID;

		public string UserID
		{
			get { return _userID; }
			set 
			{
				_userID = value;
			}
		}

		/// <summary>
		/// MapTo writes this into a Guid-typed column. MapFrom reads it back by unboxing, so the
		/// stored value must already be a Guid.
		/// </summary>
		public Nullable<Guid> Pkid
		{
			get { return _pkid; }
			set 
			{
				_pkid = value;
			}
		}

		public string SchoolID
		{
			get { return _schoolID; }
			set 
			{
				_schoolID = value;
			}
		}

		public string ProfileID
		{
			get { return _profileID; }
			set 
			{
				_profileID = value;
			}
		}

		public string UserName
		{
			get { return _userName; }
			set 
			{
				_userName = value;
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

		public string Comment
		{
			get { return _comment; }
			set 
			{
				_comment = value;
			}
		}

		public string Password
		{
			get { return _password; }
			set 
			{
				_password = value;
			}
		}

		public string PasswordQuestion
		{
			get { return _passwordQuestion; }
			set 
			{
				_passwordQuestion = value;
			}
		}

		public string PasswordAnswer
		{
			get { return _passwordAnswer; }
			set 
			{
				_passwordAnswer = value;
			}
		}

		/// <summary>
		/// Nullable so that a row with a NULL flag can be told apart from false. MapFrom keeps that
		/// difference instead of reading NULL as false.
		/// </summary>
		public Nullable<bool> IsApproved
		{
			get { return _isApproved; }
			set 
			{
				_isApproved = value;
			}
		}

		public Nullable<DateTime> LastActivityDate
		{
			get { return _lastActivityDate; }
			set 
			{
				_lastActivityDate = value;
			}
		}

		public Nullable<DateTime> LastLoginDate
		{
			get { return _lastLoginDate; }
			set 
			{
				_lastLoginDate = value;
			}
		}

		public Nullable<DateTime> LastPasswordChangedDate
		{
			get { return _lastPasswordChangedDate; }
			set 
			{
				_lastPasswordChangedDate = value;
			}
		}

		public Nullable<DateTime> CreationDate
		{
			get { return _creationDate; }
			set 
			{
				_creationDate = value;
			}
		}

		public Nullable<bool> IsOnline
		{
			get { return _isOnline; }
			set 
			{
				_isOnline = value;
			}
		}

		public Nullable<bool> IsLockedOut
		{
			get { return _isLockedOut; }
			set 
			{
				_isLockedOut = value;
			}
		}

		public Nullable<DateTime> LastLockedOutDate
		{
			get { return _lastLockedOutDate; }
			set 
			{
				_lastLockedOutDate = value;
			}
		}

		/// <summary>
		/// MapFrom fills this through Convert.ToInt32. A stored long of 3 becomes 3, and a value
		/// above Int32.MaxValue throws an OverflowException.
		/// </summary>
		public Nullable<int> FailedPasswordAttemptCount
		{
			get { return _failedPasswordAttemptCount; }
			set 
			{
				_failedPasswordAttemptCount = value;
			}
		}

		public Nullable<DateTime> FailedPasswordAttemptWindowStart
		{
			get { return _failedPasswordAttemptWindowStart; }
			set 
			{
				_failedPasswordAttemptWindowStart = value;
			}
		}

		public Nullable<int> FailedPasswordAnswerAttemptCount
		{
			get { return _failedPasswordAnswerAttemptCount; }
			set 
			{
				_failedPasswordAnswerAttemptCount = value;
			}
		}

		/// <summary>
		/// Like the other window-start dates, this reaches the row as a DateTime column, and an
		/// unset value is stored as DBNull.
		/// </summary>
		public Nullable<DateTime> FailedPasswordAnswerAttemptWindowStart
		{
			get { return _failedPasswordAnswerAttemptWindowStart; }
			set 
			{
				_failedPasswordAnswerAttemptWindowStart = value;
			}
		}

		public string SubGroup
		{
			get { return _subGroup; }
			set 
			{
				_subGroup = value;
			}
		}

		public string HallID
		{
			get { return _hallID; }
			set 
			{
				_hallID = value;
			}
		}

		public string LibraryID
		{
			get { return _libraryID; }
			set 
			{
				_libraryID = value;
			}
		}
		#endregion

		#region Mapping Methods

		/// <summary>
		/// Builds the table schema and one row from the current property values. The caller must
		/// pass a DataSet that has no [velveria].[Users] table yet: the table add and the 25 column
		/// adds below throw DuplicateNameException if those names already exist.
		/// Update(DbTransaction) is the caller that keeps the result.
		/// </summary>
		protected void MapTo(DataSet ds)
		{
			// The DataSet created here exists only inside this method, because reassigning the
			// parameter does not change the caller's reference. A caller that needs the row must
			// pass its own DataSet, as Update does.
			if (ds == null)
				ds = new DataSet();
			
			if (ds.Tables["TABLE_NAME"] == null)
				ds.Tables.Add(TABLE_NAME);
			// The names and types added here must match the keys read in MapFrom(DataRow) and the
			// SourceColumn names set in Update(DbTransaction). Otherwise UpdateDataSet cannot find
			// the values for its parameters.
			ds.Tables[TABLE_NAME].Columns.Add("UserID", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("PKID", typeof (Guid));
			ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("ProfileID", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("UserName", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("Email", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("Comment", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("Password", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("PasswordQuestion", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("PasswordAnswer", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("IsApproved", typeof (Boolean));
			ds.Tables[TABLE_NAME].Columns.Add("LastActivityDate", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("LastLoginDate", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("LastPasswordChangedDate", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("CreationDate", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("IsOnline", typeof (Boolean));
			ds.Tables[TABLE_NAME].Columns.Add("IsLockedOut", typeof (Boolean));
			ds.Tables[TABLE_NAME].Columns.Add("LastLockedOutDate", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("FailedPasswordAttemptCount", typeof (Int32));
			ds.Tables[TABLE_NAME].Columns.Add("FailedPasswordAttemptWindowStart", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("FailedPasswordAnswerAttemptCount", typeof (Int32));
			ds.Tables[TABLE_NAME].Columns.Add("FailedPasswordAnswerAttemptWindowStart", typeof (DateTime));
			ds.Tables[TABLE_NAME].Columns.Add("SubGroup", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("HallID", typeof (String));
			ds.Tables[TABLE_NAME].Columns.Add("LibraryID", typeof (String));
		
			// NewRow gives a row with this table's 25 columns that is not yet part of the table.
			// It becomes a table row, in the Added state, only at the Rows.Add call at the end.
			DataRow dr = ds.Tables[TABLE_NAME].NewRow();
			// A null reference property is stored as DBNull.Value, so the column reads as database
			// NULL both when UpdateDataSet sends it and when MapFrom reads it back.
			if (UserID == null)
				dr["UserID"] = DBNull.Value;
			else
				dr["UserID"] = UserID;
			// A Nullable with no value becomes DBNull. A Nullable with a value boxes to its
			// underlying Guid, which matches the column's Guid type.
			if (!Pkid.HasValue)
				dr["PKID"] = DBNull.Value;
			else
				dr["PKID"] = Pkid;
			if (SchoolID == null)
				dr["SchoolID"] = DBNull.Value;
			else
				dr["SchoolID"] = SchoolID;
			if (ProfileID == null)
				dr["ProfileID"] = DBNull.Value;
			else
				dr["ProfileID"] = ProfileID;
			if (UserName == null)
				dr["UserName"] = DBNull.Value;
			else
				dr["UserName"] = UserName;
			if (Email == null)
				dr["Email"] = DBNull.Value;
			else
				dr["Email"] = Email;
			if (Comment == null)
				dr["Comment"] = DBNull.Value;
			else
				dr["Comment"] = Comment;
			if (Password == null)
				dr["Password"] = DBNull.Value;
			else
				dr["Password"] = Password;
			if (PasswordQuestion == null)
				dr["PasswordQuestion"] = DBNull.Value;
			else
				dr["PasswordQuestion"] = PasswordQuestion;
			if (PasswordAnswer == null)
				dr["PasswordAnswer"] = DBNull.Value;
			else
				dr["PasswordAnswer"] = PasswordAnswer;
			// The boolean, date and count columns below follow the same pattern. HasValue false
			// stores DBNull, and otherwise the boxed underlying value is stored.
			if (!IsApproved.HasValue)
				dr["IsApproved"] = DBNull.Value;
			else
				dr["IsApproved"] = IsApproved;
			if (!LastActivityDate.HasValue)
				dr["LastActivityDate"] = DBNull.Value;
			else
				dr["LastActivityDate"] = LastActivityDate;
			if (!LastLoginDate.HasValue)
				dr["LastLoginDate"] = DBNull.Value;
			else
				dr["LastLoginDate"] = LastLoginDate;
			if (!LastPasswordChangedDate.HasValue)
				dr["LastPasswordChangedDate"] = DBNull.Value;
			else
				dr["LastPasswordChangedDate"] = LastPasswordChangedDate;
			if (!CreationDate.HasValue)
				dr["CreationDate"] = DBNull.Value;
			else
				dr["CreationDate"] = CreationDate;
			if (!IsOnline.HasValue)
				dr["IsOnline"] = DBNull.Value;
			else
				dr["IsOnline"] = IsOnline;
			if (!IsLockedOut.HasValue)
				dr["IsLockedOut"] = DBNull.Value;
			else
				dr["IsLockedOut"] = IsLockedOut;
			if (!LastLockedOutDate.HasValue)
				dr["LastLockedOutDate"] = DBNull.Value;
			else
				dr["LastLockedOutDate"] = LastLockedOutDate;
			// The count is stored as an Int32, matching the column type added above. For example,
			// a property value of 2 is stored as the int 2.
			if (!FailedPasswordAttemptCount.HasValue)
				dr["FailedPasswordAttemptCount"] = DBNull.Value;
			else
				dr["FailedPasswordAttemptCount"] = FailedPasswordAttemptCount;
			if (!FailedPasswordAttemptWindowStart.HasValue)
				dr["FailedPasswordAttemptWindowStart"] = DBNull.Value;
			else
				dr["FailedPasswordAttemptWindowStart"] = FailedPasswordAttemptWindowStart;
			if (!FailedPasswordAnswerAttemptCount.HasValue)
				dr["FailedPasswordAnswerAttemptCount"] = DBNull.Value;
			else
				dr["FailedPasswordAnswerAttemptCount"] = FailedPasswordAnswerAttemptCount;
			if (!FailedPasswordAnswerAttemptWindowStart.HasValue)
				dr["FailedPasswordAnswerAttemptWindowStart"] = DBNull.Value;
			else
				dr["FailedPasswordAnswerAttemptWindowStart"] = FailedPasswordAnswerAttemptWindowStart;
			if (SubGroup == null)
				dr["SubGroup"] = DBNull.Value;
			else
				dr["SubGroup"] = SubGroup;
			if (HallID == null)
				dr["HallID"] = DBNull.Value;
			else
				dr["HallID"] = HallID;
			if (LibraryID == null)
				dr["LibraryID"] = DBNull.Value;
			else
				dr["LibraryID"] = LibraryID;
			// The row joins the table only after every column is set, so the table never holds a
			// half-filled row. Its RowState is then Added, which Update(DbTransaction) changes
			// before writing.
			ds.Tables[TABLE_NAME].Rows.Add(dr);
		}

		/// <summary>
		/// Fills every property from one row, reading each of the 25 columns by name. A row missing
		/// any of those columns makes the indexer throw an ArgumentException, so each procedure
		/// whose rows pass through here must return all of them. DBNull becomes null, and any other
		/// value goes through a Convert call, or an unbox for PKID.
		/// </summary>
		protected void MapFrom(DataRow dr)
		{
			if (dr["UserID"] == System.DBNull.Value)
			{
				UserID = null;
			}
            else
				UserID = Convert.ToString(dr["UserID"]);

			// This is an unbox and not a Convert call. A PKID value stored as a string or in any
			// other non-Guid type throws an InvalidCastException here.
			if (dr["PKID"] == System.DBNull.Value)
			{
				Pkid = null;
			}
            else
				Pkid = (Guid?)dr["PKID"];

			if (dr["SchoolID"] == System.DBNull.Value)
			{
				SchoolID = null;
			}
            else
				SchoolID = Convert.ToString(dr["SchoolID"]);

			if (dr["ProfileID"] == System.DBNull.Value)
			{
				ProfileID = null;
			}
            else
				ProfileID = Convert.ToString(dr["ProfileID"]);

			if (dr["UserName"] == System.DBNull.Value)
			{
				UserName = null;
			}
            else
				UserName = Convert.ToString(dr["UserName"]);

			if (dr["Email"] == System.DBNull.Value)
			{
				Email = null;
			}
            else
				Email = Convert.ToString(dr["Email"]);

			if (dr["Comment"] == System.DBNull.Value)
			{
				Comment = null;
			}
            else
				Comment = Convert.ToString(dr["Comment"]);

			if (dr["Password"] == System.DBNull.Value)
			{
				Password = null;
			}
            else
				Password = Convert.ToString(dr["Password"]);

			if (dr["PasswordQuestion"] == System.DBNull.Value)
			{
				PasswordQuestion = null;
			}
            else
				PasswordQuestion = Convert.ToString(dr["PasswordQuestion"]);

			if (dr["PasswordAnswer"] == System.DBNull.Value)
			{
				PasswordAnswer = null;
			}
            else
				PasswordAnswer = Convert.ToString(dr["PasswordAnswer"]);

			// Convert.ToBoolean accepts a bool or a number (nonzero gives true), so a column
			// returned as 1 sets IsApproved to true.
			if (dr["IsApproved"] == System.DBNull.Value)
			{
				IsApproved = null;
			}
            else
				IsApproved = Convert.ToBoolean(dr["IsApproved"]);

			// Convert.ToDateTime returns a DateTime value as it is. A string value is parsed with
			// the current culture, so its format must suit that culture.
			if (dr["LastActivityDate"] == System.DBNull.Value)
			{
				LastActivityDate = null;
			}
            else
				LastActivityDate = Convert.ToDateTime(dr["LastActivityDate"]);

			if (dr["LastLoginDate"] == System.DBNull.Value)
			{
				LastLoginDate = null;
			}
            else
				LastLoginDate = Convert.ToDateTime(dr["LastLoginDate"]);

			if (dr["LastPasswordChangedDate"] == System.DBNull.Value)
			{
				LastPasswordChangedDate = null;
			}
            else
				LastPasswordChangedDate = Convert.ToDateTime(dr["LastPasswordChangedDate"]);

			if (dr["CreationDate"] == System.DBNull.Value)
			{
				CreationDate = null;
			}
            else
				CreationDate = Convert.ToDateTime(dr["CreationDate"]);

			if (dr["IsOnline"] == System.DBNull.Value)
			{
				IsOnline = null;
			}
            else
				IsOnline = Convert.ToBoolean(dr["IsOnline"]);

			if (dr["IsLockedOut"] == System.DBNull.Value)
			{
				IsLockedOut = null;
			}
            else
				IsLockedOut = Convert.ToBoolean(dr["IsLockedOut"]);

			if (dr["LastLockedOutDate"] == System.DBNull.Value)
			{
				LastLockedOutDate = null;
			}
            else
				LastLockedOutDate = Convert.ToDateTime(dr["LastLockedOutDate"]);

			// A value outside the Int32 range throws an OverflowException, and a non-numeric
			// string throws a FormatException.
			if (dr["FailedPasswordAttemptCount"] == System.DBNull.Value)
			{
				FailedPasswordAttemptCount = null;
			}
            else
				FailedPasswordAttemptCount = Convert.ToInt32(dr["FailedPasswordAttemptCount"]);

			if (dr["FailedPasswordAttemptWindowStart"] == System.DBNull.Value)
			{
				FailedPasswordAttemptWindowStart = null;
			}
            else
				FailedPasswordAttemptWindowStart = Convert.ToDateTime(dr["FailedPasswordAttemptWindowStart"]);

			if (dr["FailedPasswordAnswerAttemptCount"] == System.DBNull.Value)
			{
				FailedPasswordAnswerAttemptCount = null;
			}
            else
				FailedPasswordAnswerAttemptCount = Convert.ToInt32(dr["FailedPasswordAnswerAttemptCount"]);

			if (dr["FailedPasswordAnswerAttemptWindowStart"] == System.DBNull.Value)
			{
				FailedPasswordAnswerAttemptWindowStart = null;
			}
            else
				FailedPasswordAnswerAttemptWindowStart = Convert.ToDateTime(dr["FailedPasswordAnswerAttemptWindowStart"]);

			if (dr["SubGroup"] == System.DBNull.Value)
			{
				SubGroup = null;
			}
            else
				SubGroup = Convert.ToString(dr["SubGroup"]);

			if (dr["HallID"] == System.DBNull.Value)
			{
				HallID = null;
			}
            else
				HallID = Convert.ToString(dr["HallID"]);

			if (dr["LibraryID"] == System.DBNull.Value)
			{
				LibraryID = null;
			}
            else
				LibraryID = Convert.ToString(dr["LibraryID"]);
		}

		/// <summary>
		/// Turns every row of the TABLE_NAME table into a new Users object, in the order the rows
		/// appear. The table must already carry that name, which is why Get and Search rename their
		/// result table first. A null DataSet throws an ApplicationException, and a table with no
		/// rows gives an empty array instead of null.
		/// </summary>
		public static Users[] MapFrom(DataSet ds)
		{
			List<Users> ar = new List<Users>();

			if (ds == null)
				throw new ApplicationException("Cannot map to dataset null.");
			// This test returns early when there are no rows, so a search that matches nothing
			// yields a zero-length array.
			if (ds.Tables[TABLE_NAME].Rows.Count == 0)
				return ar.ToArray();
			if (ds.Tables[TABLE_NAME] == null)
				throw new ApplicationException("Cannot find table [velveria].[Users] in DataSet.");
			if (ds.Tables[TABLE_NAME].Rows.Count < 1)
				throw new ApplicationException("Table [velveria].[Users] is empty.");		

			// Each row is mapped through the protected instance MapFrom(DataRow), so every column
			// rule in that method, including the PKID unbox, applies to each search result.
			foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
			{
				Users ab = new Users();
				ab.MapFrom(dr);
				ar.Add(ab);
			}
		
			return ar.ToArray();
		}
		#endregion

		#region Static Get Methods

		/// <summary>
		/// Gets Users object from database.
		/// </summary>
		/// <param name="userID">UserID</param>
		/// <returns>Users</returns>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Users Get(string userID) 
		{
			// Get runs Users_SELECT with the user ID as its only value and maps only the first row
			// of the first result table; further rows are ignored. A result with no rows throws an
			// ApplicationException naming the ID, so callers cannot use a null return to test
			// whether a user exists.
			DataSet ds = null;
			Database db = null;
			string sSql = "[velveria].Users_SELECT";
			DbCommand dbCommand;

			Users users = new Users();

			db = DatabaseFactory.CreateDatabase();
			// With values given, GetStoredProcCommand finds the procedure's parameters and assigns
			// the values by position. The number and order of the values must match the
			// procedure's parameters.
			dbCommand = db.GetStoredProcCommand(sSql, userID);
			ds = db.ExecuteDataSet(dbCommand);

			if (ds == null || ds.Tables[0].Rows.Count == 0)
				throw new ApplicationException("Could not get Users ID:" + userID.ToString() + " from Database.");

			// The rename keeps the result table named as in Search and MapTo, even though
			// MapFrom(DataRow) reads only the row.
			ds.Tables[0].TableName = TABLE_NAME;
			users.MapFrom(ds.Tables[0].Rows[0]);
		
			return users;
		}
		#endregion	

		#region Static Insert Methods
	
		/// <summary>
		/// Insert the Users object into the database.
		/// </summary>
		///<param name="transaction">transaction</param>
		public void Insert(string userID, Nullable<Guid> pkid, string schoolID, string profileID, string userName, string email, string comment, string password, string passwordQuestion, string passwordAnswer, Nullable<bool> isApproved, Nullable<DateTime> lastActivityDate, Nullable<DateTime> lastLoginDate, Nullable<DateTime> lastPasswordChangedDate, Nullable<DateTime> creationDate, Nullable<bool> isOnline, Nullable<bool> isLockedOut, Nullable<DateTime> lastLockedOutDate, Nullable<int> failedPasswordAttemptCount, Nullable<DateTime> failedPasswordAttemptWindowStart, Nullable<int> failedPasswordAnswerAttemptCount, Nullable<DateTime> failedPasswordAnswerAttemptWindowStart, string subGroup, string hallID, string libraryID, DbTransaction transaction)
		{
			// This overload writes its parameters, not the object's properties, even though it is
			// an instance method. The 25 values are bound by position, so their order must match
			// Users_INSERT's parameter list. With a null transaction the Database opens and closes
			// its own connection. Otherwise the command runs on the transaction's connection and
			// commits or rolls back with it. The scalar result is discarded.
			Database db = DatabaseFactory.CreateDatabase();
			string sSql = "[velveria].Users_INSERT";
			DbCommand dbCommand = null; 
			dbCommand = db.GetStoredProcCommand(sSql, userID, pkid, schoolID, profileID, userName, email, comment, password, passwordQuestion, passwordAnswer, isApproved, lastActivityDate, lastLoginDate, lastPasswordChangedDate, creationDate, isOnline, isLockedOut, lastLockedOutDate, failedPasswordAttemptCount, failedPasswordAttemptWindowStart, failedPasswordAnswerAttemptCount, failedPasswordAnswerAttemptWindowStart, subGroup, hallID, libraryID); 
		
			if (transaction == null) 
				db.ExecuteScalar(dbCommand); 
			else 
				db.ExecuteScalar(dbCommand, transaction);
			
		}
	
		/// <summary>
		/// Insert the Users object into the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Insert, true)]
		public void Insert(string userID, Nullable<Guid> pkid, string schoolID, string profileID, string userName, string email, string comment, string password, string passwordQuestion, string passwordAnswer, Nullable<bool> isApproved, Nullable<DateTime> lastActivityDate, Nullable<DateTime> lastLoginDate, Nullable<DateTime> lastPasswordChangedDate, Nullable<DateTime> creationDate, Nullable<bool> isOnline, Nullable<bool> isLockedOut, Nullable<DateTime> lastLockedOutDate, Nullable<int> failedPasswordAttemptCount, Nullable<DateTime> failedPasswordAttemptWindowStart, Nullable<int> failedPasswordAnswerAttemptCount, Nullable<DateTime> failedPasswordAnswerAttemptWindowStart, string subGroup, string hallID, string libraryID)
		{
			// Forwards with a null transaction. The Insert attribute marks this overload as the
			// default for data-bound controls, which fill the parameters from their fields by
			// name.
			Insert(userID, pkid, schoolID, profileID, userName, email, comment, password, passwordQuestion, passwordAnswer, isApproved, lastActivityDate, lastLoginDate, lastPasswordChangedDate, creationDate, isOnline, isLockedOut, lastLockedOutDate, failedPasswordAttemptCount, failedPasswordAttemptWindowStart, failedPasswordAnswerAttemptCount, failedPasswordAnswerAttemptWindowStart, subGroup, hallID, libraryID, null);
		}

		/// <summary>
		/// Insert the Users object into the database.
		/// </summary>
		public void Insert(DbTransaction transaction)
		{
			// Sends the object's current property values in the parameter order the base overload
			// expects. After a successful insert the object is unchanged.
			Insert(UserID, Pkid, SchoolID, ProfileID, UserName, Email, Comment, Password, PasswordQuestion, PasswordAnswer, IsApproved, LastActivityDate, LastLoginDate, LastPasswordChangedDate, CreationDate, IsOnline, IsLockedOut, LastLockedOutDate, FailedPasswordAttemptCount, FailedPasswordAttemptWindowStart, FailedPasswordAnswerAttemptCount, FailedPasswordAnswerAttemptWindowStart, SubGroup, HallID, LibraryID, transaction);
		}

		/// <summary>
		/// Insert the Users object into the database.
		/// </summary>
		public void Insert()
		{
			// The only one-argument Insert takes a DbTransaction, so this null selects it and the
			// insert runs without a transaction.
			Insert(null);
		}
		#endregion	

		#region Static Update Methods
	
		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		///<param name="transaction">transaction</param>
		public static void Update(string userID, Nullable<Guid> pkid, string schoolID, string profileID, string userName, string email, string comment, string password, string passwordQuestion, string passwordAnswer, Nullable<bool> isApproved, Nullable<DateTime> lastActivityDate, Nullable<DateTime> lastLoginDate, Nullable<DateTime> lastPasswordChangedDate, Nullable<DateTime> creationDate, Nullable<bool> isOnline, Nullable<bool> isLockedOut, Nullable<DateTime> lastLockedOutDate, Nullable<int> failedPasswordAttemptCount, Nullable<DateTime> failedPasswordAttemptWindowStart, Nullable<int> failedPasswordAnswerAttemptCount, Nullable<DateTime> failedPasswordAnswerAttemptWindowStart, string subGroup, string hallID, string libraryID, DbTransaction transaction)
		{
			// Unlike Insert, this discovers the procedure's parameters and sets them by name, so
			// order does not matter. Each name used below must exist in Users_UPDATE, because the
			// collection indexer throws for an unknown parameter.
			Database db = DatabaseFactory.CreateDatabase();
			string sSql = "[velveria].Users_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sSql);
			db.DiscoverParameters(dbCommand);
			dbCommand.Parameters["@userID"].Value = userID;
			// The cast to object gives both sides of ?? one type. A Nullable with no value boxes
			// to null, so ?? picks DBNull.Value. For example, pkid == null sends DBNull, while a
			// set Guid sends that Guid.
			dbCommand.Parameters["@pkid"].Value = (object)pkid ?? DBNull.Value;
			dbCommand.Parameters["@schoolID"].Value = (object)schoolID ?? DBNull.Value;
			dbCommand.Parameters["@profileID"].Value = (object)profileID ?? DBNull.Value;
			dbCommand.Parameters["@userName"].Value = (object)userName ?? DBNull.Value;
			dbCommand.Parameters["@email"].Value = (object)email ?? DBNull.Value;
			dbCommand.Parameters["@comment"].Value = (object)comment ?? DBNull.Value;
			dbCommand.Parameters["@password"].Value = (object)password ?? DBNull.Value;
			dbCommand.Parameters["@passwordQuestion"].Value = (object)passwordQuestion ?? DBNull.Value;
			dbCommand.Parameters["@passwordAnswer"].Value = (object)passwordAnswer ?? DBNull.Value;
			dbCommand.Parameters["@isApproved"].Value = (object)isApproved ?? DBNull.Value;
			dbCommand.Parameters["@lastActivityDate"].Value = (object)lastActivityDate ?? DBNull.Value;
			dbCommand.Parameters["@lastLoginDate"].Value = (object)lastLoginDate ?? DBNull.Value;
			dbCommand.Parameters["@lastPasswordChangedDate"].Value = (object)lastPasswordChangedDate ?? DBNull.Value;
			dbCommand.Parameters["@creationDate"].Value = (object)creationDate ?? DBNull.Value;
			dbCommand.Parameters["@isOnline"].Value = (object)isOnline ?? DBNull.Value;
			dbCommand.Parameters["@isLockedOut"].Value = (object)isLockedOut ?? DBNull.Value;
			dbCommand.Parameters["@lastLockedOutDate"].Value = (object)lastLockedOutDate ?? DBNull.Value;
			dbCommand.Parameters["@failedPasswordAttemptCount"].Value = (object)failedPasswordAttemptCount ?? DBNull.Value;
			dbCommand.Parameters["@failedPasswordAttemptWindowStart"].Value = (object)failedPasswordAttemptWindowStart ?? DBNull.Value;
			dbCommand.Parameters["@failedPasswordAnswerAttemptCount"].Value = (object)failedPasswordAnswerAttemptCount ?? DBNull.Value;
			dbCommand.Parameters["@failedPasswordAnswerAttemptWindowStart"].Value = (object)failedPasswordAnswerAttemptWindowStart ?? DBNull.Value;
			dbCommand.Parameters["@subGroup"].Value = (object)subGroup ?? DBNull.Value;
			dbCommand.Parameters["@hallID"].Value = (object)hallID ?? DBNull.Value;
			dbCommand.Parameters["@libraryID"].Value = (object)libraryID ?? DBNull.Value;
			// The count of affected rows is discarded, so updating a user ID that matches no row
			// does not raise an error here.
			if (transaction == null) 
				db.ExecuteNonQuery(dbCommand); 
			else 
				db.ExecuteNonQuery(dbCommand, transaction);
		}
	
		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Update, true)]
		public static void Update(string userID, Nullable<Guid> pkid, string schoolID, string profileID, string userName, string email, string comment, string password, string passwordQuestion, string passwordAnswer, Nullable<bool> isApproved, Nullable<DateTime> lastActivityDate, Nullable<DateTime> lastLoginDate, Nullable<DateTime> lastPasswordChangedDate, Nullable<DateTime> creationDate, Nullable<bool> isOnline, Nullable<bool> isLockedOut, Nullable<DateTime> lastLockedOutDate, Nullable<int> failedPasswordAttemptCount, Nullable<DateTime> failedPasswordAttemptWindowStart, Nullable<int> failedPasswordAnswerAttemptCount, Nullable<DateTime> failedPasswordAnswerAttemptWindowStart, string subGroup, string hallID, string libraryID)
		{
			// Forwards with a null transaction. The Update attribute marks this overload as the
			// default for data-bound controls.
			Update(userID, pkid, schoolID, profileID, userName, email, comment, password, passwordQuestion, passwordAnswer, isApproved, lastActivityDate, lastLoginDate, lastPasswordChangedDate, creationDate, isOnline, isLockedOut, lastLockedOutDate, failedPasswordAttemptCount, failedPasswordAttemptWindowStart, failedPasswordAnswerAttemptCount, failedPasswordAnswerAttemptWindowStart, subGroup, hallID, libraryID, null);
		}
		#endregion

		#region Static Updates Methods
	
		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		public static void Update(Users users)
		{
			// Runs the instance Update on the given object with no transaction. A null argument
			// throws a NullReferenceException at this call.
			users.Update();
		}
	
		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		///<param name="transaction">transaction</param>
		public static void Update(Users users, DbTransaction transaction)
		{
			// Runs the given object's instance Update inside the given transaction.
			users.Update(transaction);
		}

		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		///<param name="transaction">transaction</param>
		public void Update(DbTransaction transaction)
		{
			// Writes the current properties without setting parameter values by hand. Each
			// discovered parameter is bound to a column by SourceColumn, and UpdateDataSet then
			// reads the values from the one row that MapTo builds. The source-column names must
			// match MapTo's column names exactly, including "PKID".
			Database db = DatabaseFactory.CreateDatabase();
			string sSql = "[velveria].Users_UPDATE";
			DbCommand dbCommand = db.GetStoredProcCommand(sSql);
			db.DiscoverParameters(dbCommand);
			// SourceColumn makes the data adapter copy the named column of the row being written
			// into this parameter at execution time.
			dbCommand.Parameters["@userID"].SourceColumn = "UserID";
			dbCommand.Parameters["@pkid"].SourceColumn = "PKID";
			dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
			dbCommand.Parameters["@profileID"].SourceColumn = "ProfileID";
			dbCommand.Parameters["@userName"].SourceColumn = "UserName";
			dbCommand.Parameters["@email"].SourceColumn = "Email";
			dbCommand.Parameters["@comment"].SourceColumn = "Comment";
			dbCommand.Parameters["@password"].SourceColumn = "Password";
			dbCommand.Parameters["@passwordQuestion"].SourceColumn = "PasswordQuestion";
			dbCommand.Parameters["@passwordAnswer"].SourceColumn = "PasswordAnswer";
			dbCommand.Parameters["@isApproved"].SourceColumn = "IsApproved";
			dbCommand.Parameters["@lastActivityDate"].SourceColumn = "LastActivityDate";
			dbCommand.Parameters["@lastLoginDate"].SourceColumn = "LastLoginDate";
			dbCommand.Parameters["@lastPasswordChangedDate"].SourceColumn = "LastPasswordChangedDate";
			dbCommand.Parameters["@creationDate"].SourceColumn = "CreationDate";
			dbCommand.Parameters["@isOnline"].SourceColumn = "IsOnline";
			dbCommand.Parameters["@isLockedOut"].SourceColumn = "IsLockedOut";
			dbCommand.Parameters["@lastLockedOutDate"].SourceColumn = "LastLockedOutDate";
			dbCommand.Parameters["@failedPasswordAttemptCount"].SourceColumn = "FailedPasswordAttemptCount";
			dbCommand.Parameters["@failedPasswordAttemptWindowStart"].SourceColumn = "FailedPasswordAttemptWindowStart";
			dbCommand.Parameters["@failedPasswordAnswerAttemptCount"].SourceColumn = "FailedPasswordAnswerAttemptCount";
			dbCommand.Parameters["@failedPasswordAnswerAttemptWindowStart"].SourceColumn = "FailedPasswordAnswerAttemptWindowStart";
			dbCommand.Parameters["@subGroup"].SourceColumn = "SubGroup";
			dbCommand.Parameters["@hallID"].SourceColumn = "HallID";
			dbCommand.Parameters["@libraryID"].SourceColumn = "LibraryID";

			// Order matters here. MapTo adds the row as Added. AcceptChanges makes it Unchanged,
			// and only from that state does SetModified turn it into Modified, which routes it to
			// the update command. Without SetModified the row would be skipped. Without
			// AcceptChanges, SetModified would throw, and the Added row would need the insert
			// command, which is null here.
			DataSet ds = new DataSet();
			MapTo(ds);
			ds.AcceptChanges();
			// Tables[0] is the table MapTo just created, because ds starts empty.
			ds.Tables[0].Rows[0].SetModified();

			// The arguments are the DataSet, the table name, the insert, update and delete
			// commands, then either the update behavior or the transaction. The null insert and
			// delete commands are never needed, since the only row is Modified.
			if (transaction == null) 
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard); 
			else 
				db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
		}

		/// <summary>
		/// Updates the Users object in the database.
		/// </summary>
		public void Update()
		{
			// The cast is needed because a bare null would be ambiguous between this method and
			// the static Update(Users). It selects the instance overload without a transaction.
			Update((System.Data.Common.DbTransaction)null);
		}
		#endregion

		#region Static Delete Methods
	
		/// <summary>
		/// Deletes the Users object from the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, false)]
		public static void Delete(string userID, DbTransaction transaction)
		{
        
			// Deletes by user ID alone, passed by position to Users_DELETE. The other columns are
			// not sent, and the count of affected rows is discarded.
			Database db = DatabaseFactory.CreateDatabase();
			string sSql = "[velveria].Users_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sSql, userID);
			if (transaction != null) 
				db.ExecuteNonQuery(dbCommand, transaction); 
			else 
				db.ExecuteNonQuery(dbCommand);
		}
	
		/// <summary>
		/// Deletes the Users object from the database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Delete, true)]
		public static void Delete(string userID)
		{
			// Runs the delete with no transaction. The Delete attribute marks this overload as the
			// default for data-bound controls.
			Delete(userID, null);
		}

		/// <summary>
		/// Deletes the Users object from the database.
		/// </summary>
		///<param name="transaction">transaction</param>
		public void Delete(DbTransaction transaction)
		{
			// Same delete as the static overload, keyed by this object's UserID. The other
			// properties are ignored, and the object keeps its values afterwards.
			Database db = DatabaseFactory.CreateDatabase();
			string sSql = "[velveria].Users_DELETE";
			DbCommand dbCommand = db.GetStoredProcCommand(sSql, UserID);
			if (transaction != null) 
				db.ExecuteNonQuery(dbCommand, transaction); 
			else 
				db.ExecuteNonQuery(dbCommand);
		}

		/// <summary>
		/// Deletes the Users object from the database.
		/// </summary>
		public void Delete()
		{
			// The cast selects this instance Delete(DbTransaction) over the static Delete(string),
			// which a bare null would also match.
			Delete((System.Data.Common.DbTransaction)null);
		}
		#endregion

		#region Find Methods

		/// <summary>
		/// Search for Users object from database.
		/// </summary>
		/// <param name="userID">UserID (null to ignore in Search, "NULL" if null)</param>
		/// <param name="pkid">PKID (null to ignore in Search)</param>
		/// <param name="schoolID">SchoolID (null to ignore in Search, "NULL" if null)</param>
		/// <param name="profileID">ProfileID (null to ignore in Search, "NULL" if null)</param>
		/// <param name="userName">UserName (null to ignore in Search, "NULL" if null)</param>
		/// <param name="email">Email (null to ignore in Search, "NULL" if null)</param>
		/// <param name="comment">Comment (null to ignore in Search, "NULL" if null)</param>
		/// <param name="password">Password (null to ignore in Search, "NULL" if null)</param>
		/// <param name="passwordQuestion">PasswordQuestion (null to ignore in Search, "NULL" if null)</param>
		/// <param name="passwordAnswer">PasswordAnswer (null to ignore in Search, "NULL" if null)</param>
		/// <param name="isApproved">IsApproved (null to ignore in Search)</param>
		/// <param name="lastActivityDate">LastActivityDate (null to ignore in Search, "NULL" if null)</param>
		/// <param name="lastLoginDate">LastLoginDate (null to ignore in Search, "NULL" if null)</param>
		/// <param name="lastPasswordChangedDate">LastPasswordChangedDate (null to ignore in Search, "NULL" if null)</param>
		/// <param name="creationDate">CreationDate (null to ignore in Search, "NULL" if null)</param>
		/// <param name="isOnline">IsOnline (null to ignore in Search)</param>
		/// <param name="isLockedOut">IsLockedOut (null to ignore in Search)</param>
		/// <param name="lastLockedOutDate">LastLockedOutDate (null to ignore in Search, "NULL" if null)</param>
		/// <param name="failedPasswordAttemptCount">FailedPasswordAttemptCount (null to ignore in Search)</param>
		/// <param name="failedPasswordAttemptWindowStart">FailedPasswordAttemptWindowStart (null to ignore in Search, "NULL" if null)</param>
		/// <param name="failedPasswordAnswerAttemptCount">FailedPasswordAnswerAttemptCount (null to ignore in Search)</param>
		/// <param name="failedPasswordAnswerAttemptWindowStart">FailedPasswordAnswerAttemptWindowStart (null to ignore in Search, "NULL" if null)</param>
		/// <param name="subGroup">SubGroup (null to ignore in Search, "NULL" if null)</param>
		/// <param name="hallID">HallID (null to ignore in Search, "NULL" if null)</param>
		/// <param name="libraryID">LibraryID (null to ignore in Search, "NULL" if null)</param>
		/// <returns>Users[]</returns>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, false)]
		public static Users[] Search(string userID, Nullable<Guid> pkid, string schoolID, string profileID, string userName, string email, string comment, string password, string passwordQuestion, string passwordAnswer, Nullable<bool> isApproved, Nullable<DateTime> lastActivityDate, Nullable<DateTime> lastLoginDate, Nullable<DateTime> lastPasswordChangedDate, Nullable<DateTime> creationDate, Nullable<bool> isOnline, Nullable<bool> isLockedOut, Nullable<DateTime> lastLockedOutDate, Nullable<int> failedPasswordAttemptCount, Nullable<DateTime> failedPasswordAttemptWindowStart, Nullable<int> failedPasswordAnswerAttemptCount, Nullable<DateTime> failedPasswordAnswerAttemptWindowStart, string subGroup, string hallID, string libraryID) 
		{ 
			// Passes the 25 criteria by position to Users_SEARCH and maps every returned row. The
			// procedure must return at least one result table: if it returns none, Tables[0]
			// throws an IndexOutOfRangeException before the rename.
			DataSet ds = null; 
			Database db = null; 
			string sSql = "[velveria].Users_SEARCH"; 
			DbCommand dbCommand; 
			db = DatabaseFactory.CreateDatabase(); 
			dbCommand = db.GetStoredProcCommand(sSql, userID, pkid, schoolID, profileID, userName, email, comment, password, passwordQuestion, passwordAnswer, isApproved, lastActivityDate, lastLoginDate, lastPasswordChangedDate, creationDate, isOnline, isLockedOut, lastLockedOutDate, failedPasswordAttemptCount, failedPasswordAttemptWindowStart, failedPasswordAnswerAttemptCount, failedPasswordAnswerAttemptWindowStart, subGroup, hallID, libraryID); 
			ds = db.ExecuteDataSet(dbCommand); 
			// MapFrom(DataSet) looks rows up under TABLE_NAME, so this rename must come before the
			// call below.
			ds.Tables[0].TableName = TABLE_NAME; 
		
			// A search that matches nothing returns an empty array, not null.
			return MapFrom(ds); 
		}

		/// <summary>
		/// Search for Users object from database.
		/// </summary>
		/// <param name="searchObject">Users</param>
		/// <returns>Users[]</returns>
		public static Users[] Search(Users searchObject)
		{
			// Uses an object as a query by example: every property is passed as a criterion. A new
			// Users with only SchoolID set, for example, sends that ID and null for the other 24
			// criteria. A null searchObject throws a NullReferenceException.
			return Search(searchObject.UserID, searchObject.Pkid, searchObject.SchoolID, searchObject.ProfileID, searchObject.UserName, searchObject.Email, searchObject.Comment, searchObject.Password, searchObject.PasswordQuestion, searchObject.PasswordAnswer, searchObject.IsApproved, searchObject.LastActivityDate, searchObject.LastLoginDate, searchObject.LastPasswordChangedDate, searchObject.CreationDate, searchObject.IsOnline, searchObject.IsLockedOut, searchObject.LastLockedOutDate, searchObject.FailedPasswordAttemptCount, searchObject.FailedPasswordAttemptWindowStart, searchObject.FailedPasswordAnswerAttemptCount, searchObject.FailedPasswordAnswerAttemptWindowStart, searchObject.SubGroup, searchObject.HallID, searchObject.LibraryID);
		}

		/// <summary>
		/// Search for Users object from database.
		/// </summary>
		[System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, true)]
		public static Users[] Search()
		{
			// Sends null for all 25 criteria. The Select attribute marks this overload as the
			// default listing method for data-bound controls.
			return Search(null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null, null);
		}
		#endregion
		#region Constructor
		/// <summary>
		/// Default constructor for Users
		/// </summary>
		public Users()
		    : base()
		{
			// do nothing
		}
		#endregion
	}
}
