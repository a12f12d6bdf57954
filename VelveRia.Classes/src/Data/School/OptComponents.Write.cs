/*
 * Writes OptComponents records, each an ID and a component text, through stored procedures in the
 * velveria schema. Insert, update and delete each come as a value-based form and a property-based
 * form. All of them end in one method per operation that creates the configured database, builds
 * the command and runs it alone or inside a caller-supplied DbTransaction. The instance Update
 * instead maps the object into a one-row DataSet with MapTo and lets UpdateDataSet send it through
 * the update procedure by column binding.
 */
using System.ComponentModel;
using System.Data;
using System.Data.Common;

using Microsoft.Practices.EnterpriseLibrary.Data;
#pragma warning disable 1591

namespace VelveRia.Classes.Data.School
{
	public partial class OptComponents
	{

		#region Insert Methods

		public void Insert(string compID, string component, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[velveria].OptComponents_INSERT";

			// compID and component are matched to the procedure's parameters by position, so their
			// order must follow its declaration; the value ExecuteScalar returns is not used.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, compID, component);

			
			// With a null transaction the command runs by itself; otherwise it runs inside the
			// caller's transaction, which the caller must finish.
			if (transaction == null)
			{
				database.ExecuteScalar(dbCommand);
				return;
			}

			database.ExecuteScalar(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Insert, true)]
		public void Insert(string compID, string component)
		{
			Insert(compID, component, null);
		}

		public void Insert(DbTransaction transaction)
		{
			Insert(CompID, Component, transaction);
		}

		public void Insert()
		{
			Insert(null);
		}

		#endregion

		#region Update Methods

		public static void Update(string compID, string component, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			// build the update command using the stored procedure
			string sqlCommand = @"[velveria].OptComponents_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			// Parameters are discovered from the server so they can be addressed by name. A null
			// component is then sent as DBNull so that it reaches the procedure as SQL NULL.
			database.DiscoverParameters(dbCommand);

			// set the data binding
			dbCommand.Parameters["@compID"].Value = compID;
			dbCommand.Parameters["@component"].Value = (object)component ?? System.DBNull.Value;

			// execute the save
			if (transaction == null)
			{
				database.ExecuteNonQuery(dbCommand);
				return;
			}

			database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Update, true)]
		public static void Update(string compID, string component)
		{
			Update(compID, component, null);
		}

		public static void Update(OptComponents optComponents)
		{
			optComponents.Update();
		}

		public static void Update(OptComponents optComponents, DbTransaction transaction)
		{
			optComponents.Update(transaction);
		}

		public void Update(DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			// build the update command
			string sqlCommand = @"[velveria].OptComponents_UPDATE";
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand);
			database.DiscoverParameters(dbCommand);

			// set the data binding
			dbCommand.Parameters["@compID"].SourceColumn = "CompID";
			dbCommand.Parameters["@component"].SourceColumn = "Component";

			// create the dataset and add the parameters
			DataSet dataSet = new DataSet();
			MapTo(dataSet);

			// AcceptChanges turns MapTo's Added row into Unchanged so that SetModified can mark it
			// Modified, which routes it to the update command; the insert and delete commands are
			// passed as null.
			dataSet.AcceptChanges();
			dataSet.Tables[0].Rows[0].SetModified();

			// execute the save
			if (transaction == null)
			{
				database.UpdateDataSet(dataSet, "[velveria].[OptComponents]", null, dbCommand, null, UpdateBehavior.Standard);
				return;
			}
			
			database.UpdateDataSet(dataSet, "[velveria].[OptComponents]", null, dbCommand, null, transaction);
		}

		public void Update()
		{
			this.Update(null);
		}

		#endregion

		#region Delete Methods

		[DataObjectMethod(DataObjectMethodType.Delete, false)]
		public static void Delete(string compID, DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[velveria].OptComponents_DELETE";

			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, compID);

			
			if (transaction == null)
			{
				database.ExecuteNonQuery(dbCommand);
				return;
			}

			database.ExecuteNonQuery(dbCommand, transaction);
		}

		[DataObjectMethod(DataObjectMethodType.Delete, true)]
		public static void Delete(string compID)
		{
			Delete(compID, null);
		}

		public void Delete(DbTransaction transaction)
		{
			Database database =	DatabaseFactory.CreateDatabase();

			string sqlCommand = @"[velveria].OptComponents_DELETE";

			// Deletes by the current CompID only; Component plays no part.
			DbCommand dbCommand = database.GetStoredProcCommand(sqlCommand, CompID);

			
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
