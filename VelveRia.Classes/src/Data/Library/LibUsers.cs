/*
 * Moves a record made of one string key and five nullable boolean flags between a LibUsers object
 * and a set of stored procedures, using Enterprise Library's Database class. Reads go through Get
 * or Search: each runs a procedure, gives the result table the name TABLE_NAME and copies its rows
 * into objects with MapFrom. Most writes pass values straight to a procedure as parameters. The
 * instance Update instead builds a one-row DataSet with MapTo and sends it through UpdateDataSet.
 * Each write has an overload that takes a DbTransaction, and passing null runs the command without
 * a transaction.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Data.Library
{
  #region LibUsers Class
  /// <summary>
  /// DataObject and the DataObjectMethod attributes let data-source controls such as
  /// ObjectDataSource find these methods; the boolean argument marks the default method for each
  /// kind of operation.
  /// </summary>
  [Serializable]
  [DataObject]
  public class LibUsers
  {
    /// <summary>
    /// Backing fields for the properties; a null in any of them is written to the database as
    /// DBNull and read back as null.
    /// </summary>
    private string _userID;
    private bool? _circAuth;
    private bool? _circMbrAuth;
    private bool? _catalogAuth;
    private bool? _adminAuth;
    private bool? _reportsAuth;

    /// <summary>
    /// Used as the name of the DataTable that MapTo builds, the table MapFrom(DataSet) looks up and
    /// the source table given to UpdateDataSet, so all three must agree.
    /// </summary>
    private static readonly string TABLE_NAME = "[iLibrary].[LibUsers]";
    #region Properties

    public string UserID
    {
      get { return _userID; }
      set { _userID = value; }
    }

    public bool? CircAuth
    {
      get { return _circAuth; }
      set { _circAuth = value; }
    }

    public bool? CircMbrAuth
    {
      get { return _circMbrAuth; }
      set { _circMbrAuth = value; }
    }

    public bool? CatalogAuth
    {
      get { return _catalogAuth; }
      set { _catalogAuth = value; }
    }

    public bool? AdminAuth
    {
      get { return _adminAuth; }
      set { _adminAuth = value; }
    }

    public bool? ReportsAuth
    {
      get { return _reportsAuth; }
      set { _reportsAuth = value; }
    }

    #endregion

    #region Mapping Methods

    /// <summary>
    /// Adds columns named after the six properties to the TABLE_NAME table, then appends one row
    /// holding this object's values; Update passes it a fresh DataSet, so the columns do not exist
    /// yet.
    /// </summary>
    protected void MapTo(DataSet ds)
    {
      if (ds == null) ds = new DataSet();

      if (ds.Tables["TABLE_NAME"] == null)
        ds.Tables.Add(TABLE_NAME);

      ds.Tables[TABLE_NAME].Columns.Add("UserID", typeof(string));
      ds.Tables[TABLE_NAME].Columns.Add("CircAuth", typeof(bool));
      ds.Tables[TABLE_NAME].Columns.Add("CircMbrAuth", typeof(bool));
      ds.Tables[TABLE_NAME].Columns.Add("CatalogAuth", typeof(bool));
      ds.Tables[TABLE_NAME].Columns.Add("AdminAuth", typeof(bool));
      ds.Tables[TABLE_NAME].Columns.Add("ReportsAuth", typeof(bool));

      DataRow dr = ds.Tables[TABLE_NAME].NewRow();

      // A null property becomes DBNull in the row, so the update command sends SQL NULL for that
      // parameter.
      if (UserID == null) dr["UserID"] = DBNull.Value;
      else dr["UserID"] = UserID;
      if (!CircAuth.HasValue) dr["CircAuth"] = DBNull.Value;
      else dr["CircAuth"] = CircAuth;
      if (!CircMbrAuth.HasValue) dr["CircMbrAuth"] = DBNull.Value;
      else dr["CircMbrAuth"] = CircMbrAuth;
      if (!CatalogAuth.HasValue) dr["CatalogAuth"] = DBNull.Value;
      else dr["CatalogAuth"] = CatalogAuth;
      if (!AdminAuth.HasValue) dr["AdminAuth"] = DBNull.Value;
      else dr["AdminAuth"] = AdminAuth;
      if (!ReportsAuth.HasValue) dr["ReportsAuth"] = DBNull.Value;
      else dr["ReportsAuth"] = ReportsAuth;

      ds.Tables[TABLE_NAME].Rows.Add(dr);
    }

    /// <summary>
    /// Reverses MapTo for one row: DBNull becomes null and any other value goes through Convert, so
    /// a flag column holding 1 or "True" yields true; every column must exist under its property
    /// name, or the indexer throws.
    /// </summary>
    protected void MapFrom(DataRow dr)
    {
      UserID = dr["UserID"] == DBNull.Value ? UserID = null : Convert.ToString(dr["UserID"]);
      CircAuth = dr["CircAuth"] == DBNull.Value ? CircAuth = null : Convert.ToBoolean(dr["CircAuth"]);
      CircMbrAuth = dr["CircMbrAuth"] == DBNull.Value ? CircMbrAuth = null : Convert.ToBoolean(dr["CircMbrAuth"]);
      CatalogAuth = dr["CatalogAuth"] == DBNull.Value ? CatalogAuth = null : Convert.ToBoolean(dr["CatalogAuth"]);
      AdminAuth = dr["AdminAuth"] == DBNull.Value ? AdminAuth = null : Convert.ToBoolean(dr["AdminAuth"]);
      ReportsAuth = dr["ReportsAuth"] == DBNull.Value ? ReportsAuth = null : Convert.ToBoolean(dr["ReportsAuth"]);
    }

    /// <summary>
    /// Creates one LibUsers per row of the TABLE_NAME table, in row order; a table with no rows
    /// returns an empty array rather than throwing, and callers must rename the result table first,
    /// as Search does.
    /// </summary>
    public static LibUsers[] MapFrom(DataSet ds)
    {
      List<LibUsers> alItems = new List<LibUsers>();

      if (ds == null) throw (new ApplicationException("Cannot map to dataset null."));
      if (ds.Tables[TABLE_NAME].Rows.Count == 0) return alItems.ToArray();
      if (ds.Tables[TABLE_NAME] == null) throw (new ApplicationException("Cannot find table [iLibrary].[LibUsers] in DataSet."));
      if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw (new ApplicationException("Table [iLibrary].[LibUsers] is empty."));


      foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
      {
        LibUsers temp = new LibUsers();
        temp.MapFrom(dr);
        alItems.Add(temp);
      }

      return alItems.ToArray();
    }
    #endregion
    #region Access Methods

    #region Get
    /// <summary>
    /// Runs the SELECT procedure with userID as its only parameter value; Enterprise Library
    /// matches the values to the procedure's discovered parameters by position.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static LibUsers Get(string userID)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_SELECT";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, userID);
      LibUsers temp = new LibUsers();

      ds = db.ExecuteDataSet(dbCommand);
      // No rows raises ApplicationException naming the ID; if several rows come back, only the
      // first is mapped.
      if (ds == null || ds.Tables[0].Rows.Count == 0)
        throw (new ApplicationException("Could not get LibUsers ID:" + userID.ToString() + " from Database."));

      ds.Tables[0].TableName = TABLE_NAME;
      temp.MapFrom(ds.Tables[0].Rows[0]);

      return temp;
    }
    #endregion

    #region Insert

    /// <summary>
    /// Sends the six values in the procedure's parameter order and discards the ExecuteScalar
    /// result; this overload writes its arguments, not this object's properties, and Insert() and
    /// Insert(transaction) pass the properties in.
    /// </summary>
    public void Insert(string userID, bool? circAuth, bool? circMbrAuth, bool? catalogAuth, bool? adminAuth, bool? reportsAuth, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_INSERT";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, userID, circAuth, circMbrAuth, catalogAuth, adminAuth, reportsAuth);

      if (transaction == null) db.ExecuteScalar(dbCommand);
      else db.ExecuteScalar(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Insert, true)]
    public void Insert(string userID, bool? circAuth, bool? circMbrAuth, bool? catalogAuth, bool? adminAuth, bool? reportsAuth)
    {
      Insert(userID, circAuth, circMbrAuth, catalogAuth, adminAuth, reportsAuth, null);
    }

    public void Insert(DbTransaction transaction)
    {
      Insert(UserID, CircAuth, CircMbrAuth, CatalogAuth, AdminAuth, ReportsAuth, transaction);
    }
    public void Insert()
    {
      Insert(null);
    }
    #endregion

    #region Update
    public static void Update(string userID, bool? circAuth, bool? circMbrAuth, bool? catalogAuth, bool? adminAuth, bool? reportsAuth, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd);

      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@userID"].Value = (object)userID ?? DBNull.Value;
      dbCommand.Parameters["@circAuth"].Value = (object)circAuth ?? DBNull.Value;
      dbCommand.Parameters["@circMbrAuth"].Value = (object)circMbrAuth ?? DBNull.Value;
      dbCommand.Parameters["@catalogAuth"].Value = (object)catalogAuth ?? DBNull.Value;
      dbCommand.Parameters["@adminAuth"].Value = (object)adminAuth ?? DBNull.Value;
      dbCommand.Parameters["@reportsAuth"].Value = (object)reportsAuth ?? DBNull.Value;

      if (transaction == null) db.ExecuteNonQuery(dbCommand);
      else db.ExecuteNonQuery(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Update, true)]
    public static void Update(string userID, bool? circAuth, bool? circMbrAuth, bool? catalogAuth, bool? adminAuth, bool? reportsAuth)
    {
      Update(userID, circAuth, circMbrAuth, catalogAuth, adminAuth, reportsAuth, null);
    }

    /// <summary>
    /// Static wrappers that forward to the instance Update of the given object.
    /// </summary>
    public static void Update(LibUsers libUsers)
    {
      libUsers.Update();
    }

    public static void Update(LibUsers libUsers, DbTransaction transaction)
    {
      libUsers.Update(transaction);
    }

    /// <summary>
    /// Binds each discovered parameter to a DataSet column through SourceColumn, so UpdateDataSet
    /// reads the values from the row that MapTo builds instead of from Value.
    /// </summary>
    public void Update(DbTransaction transaction)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd);

      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@userID"].SourceColumn = "UserID";
      dbCommand.Parameters["@circAuth"].SourceColumn = "CircAuth";
      dbCommand.Parameters["@circMbrAuth"].SourceColumn = "CircMbrAuth";
      dbCommand.Parameters["@catalogAuth"].SourceColumn = "CatalogAuth";
      dbCommand.Parameters["@adminAuth"].SourceColumn = "AdminAuth";
      dbCommand.Parameters["@reportsAuth"].SourceColumn = "ReportsAuth";

      MapTo(ds);
      // AcceptChanges moves the new row from Added to Unchanged, and SetModified then marks it
      // Modified, so UpdateDataSet sends it to the update command; a row left as Added would go to
      // the insert command, which is null here.
      ds.AcceptChanges();
      ds.Tables[0].Rows[0].SetModified();

      // The transaction overload of UpdateDataSet takes no UpdateBehavior argument.
      if (transaction == null) db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
      else db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
    }

    public void Update()
    {
      Update((DbTransaction)null);
    }
    #endregion

    #region Delete
    /// <summary>
    /// Deletes by key, passing userID as the only positional value; the instance overloads pass
    /// this object's UserID instead.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Delete, false)]
    public static void Delete(string userID, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, userID);

      if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
      else db.ExecuteNonQuery(dbCommand);
    }

    [DataObjectMethod(DataObjectMethodType.Delete, true)]
    public static void Delete(string userID)
    {
      Delete(userID, null);
    }

    public void Delete(DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, UserID);

      if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
      else db.ExecuteNonQuery(dbCommand);
    }

    public void Delete()
    {
      Delete((DbTransaction)null);
    }
    #endregion

    #region Search
    /// <summary>
    /// Passes all six criteria by position, and the procedure decides how null criteria are
    /// treated; the result table is renamed because MapFrom(DataSet) finds it only under
    /// TABLE_NAME.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static LibUsers[] Search(string userID, bool? circAuth, bool? circMbrAuth, bool? catalogAuth, bool? adminAuth, bool? reportsAuth)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[iLibrary].LibUsers_SEARCH";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, userID, circAuth, circMbrAuth, catalogAuth, adminAuth, reportsAuth);

      ds = db.ExecuteDataSet(dbCommand);
      ds.Tables[0].TableName = TABLE_NAME;

      return MapFrom(ds);
    }
    /// <summary>
    /// Uses the properties of a sample object as the search criteria.
    /// </summary>
    public static LibUsers[] Search(LibUsers searchObject)
    {
      return LibUsers.Search(searchObject.UserID, searchObject.CircAuth, searchObject.CircMbrAuth, searchObject.CatalogAuth, searchObject.AdminAuth, searchObject.ReportsAuth);
    }
    /// <summary>
    /// Default select method; it passes null for every criterion.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, true)]
    public static LibUsers[] Search()
    {
      return LibUsers.Search(null, null, null, null, null, null);
    }
    #endregion

    #endregion
  }
  #endregion
}
