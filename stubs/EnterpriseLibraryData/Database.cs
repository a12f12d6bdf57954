// Stand-in for the Enterprise Library Data Access Application Block (assembly
// Microsoft.Practices.EnterpriseLibrary.Data), which no package registry serves. It holds only the
// members that the school data classes call, and does their work through System.Data.SqlClient:
// the default database comes from configuration, stored procedure parameters are discovered from
// the server, and data sets are filled and updated through a data adapter.
using System;
using System.Collections.Concurrent;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;

namespace Microsoft.Practices.EnterpriseLibrary.Data.Configuration
{
    /// <summary>
    /// The configuration section that names the default database:
    /// &lt;dataConfiguration defaultDatabase="name of a connectionStrings entry" /&gt;.
    /// </summary>
    public class DatabaseSettings : ConfigurationSection
    {
        [ConfigurationProperty("defaultDatabase", IsRequired = true)]
        public string DefaultDatabase
        {
            get { return (string)this["defaultDatabase"]; }
            set { this["defaultDatabase"] = value; }
        }
    }
}

namespace Microsoft.Practices.EnterpriseLibrary.Data
{
    using Microsoft.Practices.EnterpriseLibrary.Data.Configuration;

    /// <summary>How UpdateDataSet treats a row that fails: Standard stops at the first failure.</summary>
    public enum UpdateBehavior
    {
        Standard
    }

    public static class DatabaseFactory
    {
        /// <summary>
        /// The database named by the defaultDatabase attribute of the dataConfiguration section,
        /// reached with the connection string of that name.
        /// </summary>
        public static Database CreateDatabase()
        {
            DatabaseSettings settings = ConfigurationManager.GetSection("dataConfiguration") as DatabaseSettings;
            if (settings == null)
                throw new ConfigurationErrorsException("The configuration section dataConfiguration is missing.");
            ConnectionStringSettings connection = ConfigurationManager.ConnectionStrings[settings.DefaultDatabase];
            if (connection == null)
                throw new ConfigurationErrorsException("No connection string is named " + settings.DefaultDatabase + ".");
            return new Database(connection.ConnectionString);
        }
    }

    /// <summary>A SQL Server database reached through System.Data.SqlClient.</summary>
    public class Database
    {
        // Discovered parameters, per connection string and procedure, as the server reported them.
        private static readonly ConcurrentDictionary<string, SqlParameter[]> parameterCache =
            new ConcurrentDictionary<string, SqlParameter[]>();

        private readonly string connectionString;

        internal Database(string connectionString)
        {
            this.connectionString = connectionString;
        }

        public DbCommand GetStoredProcCommand(string storedProcedureName)
        {
            return new SqlCommand(storedProcedureName) { CommandType = CommandType.StoredProcedure };
        }

        /// <summary>
        /// Discovers the procedure's parameters and gives them the values in order, the return value
        /// aside; a null value is sent as NULL.
        /// </summary>
        public DbCommand GetStoredProcCommand(string storedProcedureName, params object[] parameterValues)
        {
            DbCommand command = GetStoredProcCommand(storedProcedureName);
            DiscoverParameters(command);
            int first = command.Parameters.Count > 0 && command.Parameters[0].Direction == ParameterDirection.ReturnValue ? 1 : 0;
            if (command.Parameters.Count - first != parameterValues.Length)
                throw new InvalidOperationException("The number of parameters does not match the number of values for stored procedure " + storedProcedureName + ".");
            for (int i = 0; i < parameterValues.Length; i++)
                command.Parameters[first + i].Value = parameterValues[i] ?? DBNull.Value;
            return command;
        }

        public void DiscoverParameters(DbCommand command)
        {
            string key = connectionString + ":" + command.CommandText;
            SqlParameter[] discovered = parameterCache.GetOrAdd(key, delegate
            {
                using (SqlConnection connection = new SqlConnection(connectionString))
                using (SqlCommand probe = new SqlCommand(command.CommandText, connection) { CommandType = CommandType.StoredProcedure })
                {
                    connection.Open();
                    SqlCommandBuilder.DeriveParameters(probe);
                    SqlParameter[] found = new SqlParameter[probe.Parameters.Count];
                    probe.Parameters.CopyTo(found, 0);
                    probe.Parameters.Clear();
                    return found;
                }
            });
            command.Parameters.Clear();
            foreach (SqlParameter parameter in discovered)
                command.Parameters.Add(((ICloneable)parameter).Clone());
        }

        public string BuildParameterName(string name)
        {
            return name.StartsWith("@") ? name : "@" + name;
        }

        public void AddInParameter(DbCommand command, string name, DbType dbType, object value)
        {
            DbParameter parameter = command.CreateParameter();
            parameter.ParameterName = BuildParameterName(name);
            parameter.DbType = dbType;
            parameter.Direction = ParameterDirection.Input;
            parameter.Value = value ?? DBNull.Value;
            command.Parameters.Add(parameter);
        }

        public int ExecuteNonQuery(DbCommand command)
        {
            using (DbConnection connection = Open(command))
                return command.ExecuteNonQuery();
        }

        public int ExecuteNonQuery(DbCommand command, DbTransaction transaction)
        {
            Enlist(command, transaction);
            return command.ExecuteNonQuery();
        }

        public object ExecuteScalar(DbCommand command)
        {
            using (DbConnection connection = Open(command))
                return command.ExecuteScalar();
        }

        public object ExecuteScalar(DbCommand command, DbTransaction transaction)
        {
            Enlist(command, transaction);
            return command.ExecuteScalar();
        }

        /// <summary>Returns the result sets as tables named Table, Table1, ...</summary>
        public DataSet ExecuteDataSet(DbCommand command)
        {
            DataSet dataSet = new DataSet();
            using (DbConnection connection = Open(command))
            using (SqlDataAdapter adapter = new SqlDataAdapter((SqlCommand)command))
                adapter.Fill(dataSet);
            return dataSet;
        }

        public void LoadDataSet(DbCommand command, DataSet dataSet, string tableName)
        {
            using (DbConnection connection = Open(command))
            using (SqlDataAdapter adapter = new SqlDataAdapter((SqlCommand)command))
                adapter.Fill(dataSet, tableName);
        }

        /// <summary>
        /// Sends the added, modified and deleted rows of the table through the commands given. A row
        /// whose command touches no row raises DBConcurrencyException.
        /// </summary>
        public int UpdateDataSet(DataSet dataSet, string tableName, DbCommand insertCommand, DbCommand updateCommand,
            DbCommand deleteCommand, UpdateBehavior updateBehavior)
        {
            using (SqlConnection connection = new SqlConnection(connectionString))
            {
                connection.Open();
                return Update(dataSet, tableName, insertCommand, updateCommand, deleteCommand, connection, null);
            }
        }

        public int UpdateDataSet(DataSet dataSet, string tableName, DbCommand insertCommand, DbCommand updateCommand,
            DbCommand deleteCommand, DbTransaction transaction)
        {
            return Update(dataSet, tableName, insertCommand, updateCommand, deleteCommand, transaction.Connection, transaction);
        }

        private static int Update(DataSet dataSet, string tableName, DbCommand insertCommand, DbCommand updateCommand,
            DbCommand deleteCommand, DbConnection connection, DbTransaction transaction)
        {
            using (SqlDataAdapter adapter = new SqlDataAdapter())
            {
                adapter.InsertCommand = (SqlCommand)Attach(insertCommand, connection, transaction);
                adapter.UpdateCommand = (SqlCommand)Attach(updateCommand, connection, transaction);
                adapter.DeleteCommand = (SqlCommand)Attach(deleteCommand, connection, transaction);
                return adapter.Update(dataSet, tableName);
            }
        }

        private static DbCommand Attach(DbCommand command, DbConnection connection, DbTransaction transaction)
        {
            if (command == null) return null;
            command.Connection = connection;
            command.Transaction = transaction;
            return command;
        }

        private DbConnection Open(DbCommand command)
        {
            SqlConnection connection = new SqlConnection(connectionString);
            connection.Open();
            command.Connection = connection;
            return connection;
        }

        private static void Enlist(DbCommand command, DbTransaction transaction)
        {
            command.Connection = transaction.Connection;
            command.Transaction = transaction;
        }
    }
}
