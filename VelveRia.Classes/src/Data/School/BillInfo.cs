/*
 * Moves a record made of two strings, a school key and a text value, between a BillInfo object and
 * a set of stored procedures through Enterprise Library's Database class. Get and Search run a
 * procedure, rename the first result table to TABLE_NAME and copy its rows into objects with
 * MapFrom. Insert, Delete and the static Update send values directly as procedure parameters. The
 * instance Update builds a one-row DataSet with MapTo and sends it through UpdateDataSet. Every
 * write can join a DbTransaction, and a null transaction runs the command without one.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Data.School
{
  #region BillInfo Class
  [Serializable]
  [DataObject]
  public class BillInfo
  {
    /// <summary>
    /// Backing fields; a null value goes to the database as DBNull and comes back as null.
    /// </summary>
    private string _schoolID;
    private string _info;

    /// <summary>
    /// Names the DataTable built by MapTo, looked up by MapFrom(DataSet) and given to
    /// UpdateDataSet.
    /// </summary>
    private static readonly string TABLE_NAME = "[myfinance].[BillInfo]";
    #region Properties

    public string SchoolID
    {
      get { return _schoolID; }
      set { _schoolID = value; }
    }

    public string Info
    {
      get { return _info; }
      set { _info = value; }
    }

    #endregion

    #region Mapping Methods

    /// <summary>
    /// Creates the SchoolID and Info columns on the TABLE_NAME table and adds a single row with
    /// this object's values, using DBNull for nulls.
    /// </summary>
    protected void MapTo(DataSet ds)
    {
      if (ds == null) ds = new DataSet();

      if (ds.Tables["TABLE_NAME"] == null)
        ds.Tables.Add(TABLE_NAME);

      ds.Tables[TABLE_NAME].Columns.Add("SchoolID", typeof(string));
      ds.Tables[TABLE_NAME].Columns.Add("Info", typeof(string));

      DataRow dr = ds.Tables[TABLE_NAME].NewRow();

      if (SchoolID == null) dr["SchoolID"] = DBNull.Value;
      else dr["SchoolID"] = SchoolID;
      if (Info == null) dr["Info"] = DBNull.Value;
      else dr["Info"] = Info;

      ds.Tables[TABLE_NAME].Rows.Add(dr);
    }

    /// <summary>
    /// Copies one row back into the properties, turning DBNull into null; both columns must exist,
    /// or the indexer throws.
    /// </summary>
    protected void MapFrom(DataRow dr)
    {
      SchoolID = dr["SchoolID"] == DBNull.Value ? SchoolID = null : Convert.ToString(dr["SchoolID"]);
      Info = dr["Info"] == DBNull.Value ? Info = null : Convert.ToString(dr["Info"]);
    }

    /// <summary>
    /// Builds one BillInfo per row of the TABLE_NAME table; when there are no rows, the result is
    /// an empty array.
    /// </summary>
    public static BillInfo[] MapFrom(DataSet ds)
    {
      List<BillInfo> alItems = new List<BillInfo>();

      if (ds == null) throw (new ApplicationException("Cannot map to dataset null."));
      if (ds.Tables[TABLE_NAME].Rows.Count == 0) return alItems.ToArray();
      if (ds.Tables[TABLE_NAME] == null) throw (new ApplicationException("Cannot find table [myfinance].[BillInfo] in DataSet."));
      if (ds.Tables[TABLE_NAME].Rows.Count < 1) throw (new ApplicationException("Table [myfinance].[BillInfo] is empty."));


      foreach (DataRow dr in ds.Tables[TABLE_NAME].Rows)
      {
        BillInfo temp = new BillInfo();
        temp.MapFrom(dr);
        alItems.Add(temp);
      }

      return alItems.ToArray();
    }
    #endregion
    #region Access Methods

    #region Get
    /// <summary>
    /// Calls the SELECT procedure with schoolID as its only positional value and maps only the
    /// first row returned; an empty result throws ApplicationException.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static BillInfo Get(string schoolID)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_SELECT";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, schoolID);
      BillInfo temp = new BillInfo();

      ds = db.ExecuteDataSet(dbCommand);
      if (ds == null || ds.Tables[0].Rows.Count == 0)
        throw (new ApplicationException("Could not get BillInfo ID:" + schoolID.ToString() + " from Database."));

      ds.Tables[0].TableName = TABLE_NAME;
      temp.MapFrom(ds.Tables[0].Rows[0]);

      return temp;
    }
    #endregion

    #region Insert

    /// <summary>
    /// Inserts the given arguments in parameter order, ignoring the scalar result; the
    /// parameterless and transaction-only overloads pass this object's properties.
    /// </summary>
    public void Insert(string schoolID, string info, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_INSERT";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, schoolID, info);

      if (transaction == null) db.ExecuteScalar(dbCommand);
      else db.ExecuteScalar(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Insert, true)]
    public void Insert(string schoolID, string info)
    {
      Insert(schoolID, info, null);
    }

    public void Insert(DbTransaction transaction)
    {
      Insert(SchoolID, Info, transaction);
    }
    public void Insert()
    {
      Insert(null);
    }
    #endregion

    #region Update
    /// <summary>
    /// Assigns the discovered parameters by name; a null info is sent as DBNull.
    /// </summary>
    public static void Update(string schoolID, string info, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd);

      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@schoolID"].Value = schoolID;
      dbCommand.Parameters["@info"].Value = (object)info ?? DBNull.Value;

      if (transaction == null) db.ExecuteNonQuery(dbCommand);
      else db.ExecuteNonQuery(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Update, true)]
    public static void Update(string schoolID, string info)
    {
      Update(schoolID, info, null);
    }

    /// <summary>
    /// Forward to the instance Update of the given object.
    /// </summary>
    public static void Update(BillInfo billInfo)
    {
      billInfo.Update();
    }

    public static void Update(BillInfo billInfo, DbTransaction transaction)
    {
      billInfo.Update(transaction);
    }

    public void Update(DbTransaction transaction)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd);

      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@schoolID"].SourceColumn = "SchoolID";
      dbCommand.Parameters["@info"].SourceColumn = "Info";

      MapTo(ds);
      // Marking the row Unchanged and then Modified makes UpdateDataSet run only the update
      // command for it; as an Added row, it would be sent to the insert command, which is null.
      ds.AcceptChanges();
      ds.Tables[0].Rows[0].SetModified();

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
    /// Deletes the record whose key is schoolID; the instance versions use this object's SchoolID.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Delete, false)]
    public static void Delete(string schoolID, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, schoolID);

      if (transaction != null) db.ExecuteNonQuery(dbCommand, transaction);
      else db.ExecuteNonQuery(dbCommand);
    }

    [DataObjectMethod(DataObjectMethodType.Delete, true)]
    public static void Delete(string schoolID)
    {
      Delete(schoolID, null);
    }

    public void Delete(DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, SchoolID);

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
    /// Runs the SEARCH procedure with both criteria by position and renames the table so that
    /// MapFrom(DataSet) can find it.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static BillInfo[] Search(string schoolID, string info)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string strCmd = "[myfinance].BillInfo_SEARCH";
      DbCommand dbCommand = db.GetStoredProcCommand(strCmd, schoolID, info);

      ds = db.ExecuteDataSet(dbCommand);
      ds.Tables[0].TableName = TABLE_NAME;

      return MapFrom(ds);
    }
    /// <summary>
    /// Searches with a sample object's properties as the criteria.
    /// </summary>
    public static BillInfo[] Search(BillInfo searchObject)
    {
      return BillInfo.Search(searchObject.SchoolID, searchObject.Info);
    }
    /// <summary>
    /// Default select method; it passes null for both criteria.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, true)]
    public static BillInfo[] Search()
    {
      return BillInfo.Search(null, null);
    }
    #endregion

    #endregion
  }
  #endregion
}
