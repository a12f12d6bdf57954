/*
 * Persists a LibrarySetup's six settings through stored procedures in the iLibrary schema. Insert,
 * update and delete each come in a form that takes raw values and a form that uses the object's
 * own properties. Every overload ends in one method per operation, which creates the configured
 * database, builds a stored-procedure command and runs it either alone or inside the caller's
 * DbTransaction. The instance Update works differently: it maps the object into a one-row DataSet
 * via MapTo and lets UpdateDataSet push that row through the update procedure by column binding.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;
#pragma warning disable 1591

namespace VelveRia.Classes.Data.Library
{
	public partial class LibrarySetup
	{

		#region Insert Methods

		public void Insert(string libraryID, string libraryHours, string phone, System.Nullable<Int32> holdMaxDays, System.Nullable<Boolean> blockWhenDue, System.Nullable<Int32> purgeHistory, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[iLibrary].LibrarySetup_INSERT";

			// Enterprise Library assigns these values to the procedure's parameters by position,
			// so this argument order must match the procedure's declaration; the value
			// ExecuteScalar returns is discarded.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, libraryID, libraryHours, phone, holdMaxDays, blockWhenDue, purgeHistory);

			
			// Without a transaction the command runs on its own connection; with one it joins the
			// caller's transaction, which the caller must commit or roll back.
			if (transaction == null)
			{
				database.ExecuteScalar(dbCommand);
				return;
			}

			database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string libraryID, string libraryHours, string phone, System.Nullable<Int32> holdMaxDays, System.Nullable<Boolean> blockWhenDue, System.Nullable<Int32> purgeHistory)
		{
			Insert(libraryID, libraryHours, phone, holdMaxDays, blockWhenDue, purgeHistory, null);
		}

		public void Insert(DbTransaction transaction)
		{
			Insert(LibraryID, LibraryHours, Phone, HoldMaxDays, BlockWhenDue, PurgeHistory, transaction);
		}

		public void Insert()
		{
			Insert(null);
		}

		#endregion

		#region Update Methods

		public static void Update(string libraryID, string libraryHours, string phone, System.Nullable<Int32> holdMaxDays, System.Nullable<Boolean> blockWhenDue, System.Nullable<Int32> purgeHistory, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			// build the update command using the stored procedure
			string sqlCommand = @"[iLibrary].LibrarySetup_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// DiscoverParameters loads the procedure's parameters from the server so they can be
			// set by name below; each name used must match the procedure's own, or the indexer
			// finds no parameter.
			database.DiscoverParameters(dbCommand);

			// set the data binding
			dbCommand.Parameters["@libraryID"].Value = libraryID;
			dbCommand.Parameters["@libraryHours"].Value = (object)libraryHours ?? DBNull.Value;
			dbCommand.Parameters["@phone"].Value = (object)phone ?? DBNull.Value;
			// A null Nullable is converted to DBNull here.
			dbCommand.Parameters["@holdMaxDays"].Value = (object)holdMaxDays ?? DBNull.Value;
			dbCommand.Parameters["@blockWhenDue"].Value = (object)blockWhenDue ?? DBNull.Value;
			dbCommand.Parameters["@purgeHistory"].Value = (object)purgeHistory ?? DBNull.Value;

			// execute the save
			if (transaction == null)
			{
				database.ExecuteNonQuery(dbCommand);
				return;
			}

			database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string libraryID, string libraryHours, string phone, System.Nullable<Int32> holdMaxDays, System.Nullable<Boolean> blockWhenDue, System.Nullable<Int32> purgeHistory)
		{
			Update(libraryID, libraryHours, phone, holdMaxDays, blockWhenDue, purgeHistory, null);
		}

		public static void Update(LibrarySetup librarySetup)
		{
			librarySetup.Update();
		}

		public static void Update(LibrarySetup librarySetup, DbTransaction transaction)
		{
			librarySetup.Update(transaction);
		}

		public void Update(DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			// build the update command
			string sqlCommand = @"[iLibrary].LibrarySetup_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// set the data binding
			dbCommand.Parameters["@libraryID"].SourceColumn = "LibraryID";
			dbCommand.Parameters["@libraryHours"].SourceColumn = "Library_Hours";
			dbCommand.Parameters["@phone"].SourceColumn = "Phone";
			dbCommand.Parameters["@holdMaxDays"].SourceColumn = "HoldMax_Days";
			dbCommand.Parameters["@blockWhenDue"].SourceColumn = "BlockWhenDue";
			dbCommand.Parameters["@purgeHistory"].SourceColumn = "PurgeHistory";

			// create the dataset and add the parameters
			DataSet dataSet = new DataSet();
			MapTo(dataSet);

			// MapTo leaves its row in the Added state. AcceptChanges makes it Unchanged so that
			// SetModified is allowed to mark it Modified, which sends it to the update command.
			// That is the only command supplied, since the insert and delete commands are null.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();

			// execute the save
			if (transaction == null)
			{
				// This table name must equal TABLE_NAME, the name MapTo gave the table, for
				// UpdateDataSet to find the row to save.
				database.UpdateDataSet(dataSet, "[iLibrary].[LibrarySetup]", null, dbCommand, null, UpdateBehavior.Standard);
				return;
			}
			
			database.UpdateDataSet(dataSet, "[iLibrary].[LibrarySetup]", null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update(null);
		}

		#endregion

		#region Delete Methods

		/// <summary>
		/// The DataObjectMethod attributes expose these methods to data-source designers; a true
		/// flag marks the default method of that kind.
		/// </summary>
		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string libraryID, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[iLibrary].LibrarySetup_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, libraryID);

			
			if (transaction == null)
			{
				database.ExecuteNonQuery(dbCommand);
				return;
			}

			database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string libraryID)
		{
			Delete(libraryID, null);
		}

		public void Delete(DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[iLibrary].LibrarySetup_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, LibraryID);

			
			if (transaction == null)
			{
				database.ExecuteNonQuery(dbCommand);
				return;
			}

			database.ExecuteNonQuery(dbCommand, transaction);
		}

		public void Delete()
		{
			this.Delete(null);
		}

		#endregion
	}
}
