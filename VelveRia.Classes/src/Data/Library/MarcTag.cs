/*
 * Maps one row of the [iLibrary].MarcTag table to an object with a nullable tag number, a
 * description and a nullable repeat flag, and runs the table's stored procedures for select,
 * search, insert, update and delete through the Enterprise Library Database factory. Reads go
 * through ExecuteDataSet, rename the first result table to TABLE_NAME and turn rows into objects
 * with MapFrom. Instance Update goes the other way: MapTo builds a one-row DataSet that a data
 * adapter sends to the update procedure. Every write accepts an optional DbTransaction and runs
 * without one when it is null.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using System.ComponentModel;
using Microsoft.Practices.EnterpriseLibrary.Data;

namespace VelveRia.Classes.Data.Library
{
  [Serializable()]
  [DataObject()]
  public class MarcTag
  {

    #region Member Variables
    private System.Nullable<int> _tag;
    private string _description;
    private System.Nullable<bool> _repeatFlg;
    #endregion

    #region Properties
    public System.Nullable<int> Tag
    {
      get { return _tag; }
      set { _tag = value; }
    }
    public string Description
    {
      get { return _description; }
      set { _description = value; }
    }
    public System.Nullable<bool> RepeatFlg
    {
      get { return _repeatFlg; }
      set { _repeatFlg = value; }
    }
    #endregion

    #region Construstors
    public MarcTag()
    {
    }
    #endregion

    #region Mapping Methods

    /// <summary>
    /// Adds the three columns and one row holding this object's values, with null properties stored
    /// as DBNull; instance Update calls it with a freshly created DataSet.
    /// </summary>
    protected void MapTo(DataSet ds)
    {
      DataRow dr;

      if (ds == null)
        ds = new DataSet();

      if (ds.Tables["TABLE_NAME"] == null)
        ds.Tables.Add(TABLE_NAME);

      ds.Tables[TABLE_NAME].Columns.Add("Tag", typeof(int));
      ds.Tables[TABLE_NAME].Columns.Add("Description", typeof(string));
      ds.Tables[TABLE_NAME].Columns.Add("Repeat_flg", typeof(bool));

      dr = ds.Tables[TABLE_NAME].NewRow();
      if (!Tag.HasValue)
        dr["Tag"] = System.DBNull.Value;
      else
        dr["Tag"] = Tag;
      if (Description == null)
        dr["Description"] = System.DBNull.Value;
      else
        dr["Description"] = Description;
      if (!RepeatFlg.HasValue)
        dr["Repeat_flg"] = System.DBNull.Value;
      else
        dr["Repeat_flg"] = RepeatFlg;
      ds.Tables[TABLE_NAME].Rows.Add(dr);
    }

    /// <summary>
    /// Each DBNull column becomes null on the matching property, and any other value is converted,
    /// so a row with Tag 10 and Repeat_flg DBNull gives Tag 10 and RepeatFlg null.
    /// </summary>
    protected void MapFrom(DataRow dr)
    {
      Tag = dr["Tag"] == System.DBNull.Value ? Tag = default(System.Nullable<int>) : Convert.ToInt32(dr["Tag"]);
      Description = dr["Description"] == System.DBNull.Value ? Description = default(string) : Convert.ToString(dr["Description"]);
      RepeatFlg = dr["Repeat_flg"] == System.DBNull.Value ? RepeatFlg = default(System.Nullable<bool>) : Convert.ToBoolean(dr["Repeat_flg"]);
    }

    /// <summary>
    /// Builds one new MarcTag for each row of the TABLE_NAME table, in row order; a null DataSet
    /// throws and a table with no rows gives an empty array.
    /// </summary>
    public static MarcTag[] MapFrom(DataSet ds)
    {
      List<MarcTag> alMarcTag = new List<MarcTag>();
      DataRow dr;
      MarcTag marcTag;

      if (ds == null)
        throw new System.ApplicationException("Cannot map to dataset null.");

      if (ds.Tables[TABLE_NAME].Rows.Count == 0)
        return alMarcTag.ToArray();

      if (ds.Tables[TABLE_NAME] == null)
        throw new System.ApplicationException("Cannot find table [iLibrary].[MarcTag] in DataSet.");

      if (ds.Tables[TABLE_NAME].Rows.Count < 1)
        throw new System.ApplicationException("Table [iLibrary].[MarcTag] is empty.");

      foreach (DataRow tmp in ds.Tables[TABLE_NAME].Rows)
      {
        dr = tmp;
        marcTag = new MarcTag();
        marcTag.MapFrom(dr);
        alMarcTag.Add(marcTag);
      }

      return alMarcTag.ToArray();
    }
    #endregion

    /// <summary>
    /// Maps only the first returned row and throws ApplicationException when the procedure returns
    /// no rows.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static MarcTag Get(int tag)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_SELECT";
      // The tag is bound as a positional parameter value of the select procedure.
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName, tag);
      ds = db.ExecuteDataSet(dbCommand);

      if (ds == null || ds.Tables[0].Rows.Count == 0)
        throw new System.ApplicationException("Could not get MarcTag ID:" + tag.ToString() + " from Database.");

      // Renaming is not needed by MapFrom(DataRow), which reads columns by name; it keeps the
      // table named like the one MapTo builds.
      ds.Tables[0].TableName = TABLE_NAME;
      MarcTag marcTag = new MarcTag();

      marcTag.MapFrom(ds.Tables[0].Rows[0]);

      return marcTag;

    }

    #region Insert Methods
    /// <summary>
    /// Argument values are bound to the insert procedure in the procedure's parameter order, so
    /// tag, description and repeatFlg must keep this order; the scalar result is discarded.
    /// </summary>
    public void Insert(System.Nullable<int> tag, string description, System.Nullable<bool> repeatFlg, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_INSERT";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName, tag, description, repeatFlg);
      if (transaction == null)
        db.ExecuteScalar(dbCommand);
      else
        db.ExecuteScalar(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Insert, true)]
    public void Insert(System.Nullable<int> tag, string description, System.Nullable<bool> repeatFlg)
    {
      Insert(tag, description, repeatFlg, null);
    }

    /// <summary>
    /// Inserts this object's current property values.
    /// </summary>
    public void Insert(DbTransaction transaction)
    {
      Insert(Tag, Description, RepeatFlg, transaction);
    }

    public void Insert()
    {
      Insert(null);
    }
    #endregion

    #region Update Metods
    /// <summary>
    /// Unlike the insert, parameters are discovered and set by name, with null arguments sent as
    /// DBNull.
    /// </summary>
    public static void Update(System.Nullable<int> tag, string description, System.Nullable<bool> repeatFlg, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName);
      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@tag"].Value = (object)tag ?? System.DBNull.Value;
      dbCommand.Parameters["@description"].Value = (object)description ?? System.DBNull.Value;
      dbCommand.Parameters["@repeatFlg"].Value = (object)repeatFlg ?? System.DBNull.Value;

      if (transaction == null)
        db.ExecuteNonQuery(dbCommand);
      else
        db.ExecuteNonQuery(dbCommand, transaction);
    }

    [DataObjectMethod(DataObjectMethodType.Update, true)]
    public static void Update(System.Nullable<int> tag, string description, System.Nullable<bool> repeatFlg)
    {
      Update(tag, description, repeatFlg, null);
    }

    /// <summary>
    /// Both static overloads forward to the instance Update on the given object.
    /// </summary>
    public static void Update(MarcTag marcTag)
    {
      marcTag.Update();
    }
    public static void Update(MarcTag marcTag, DbTransaction transaction)
    {
      marcTag.Update(transaction);
    }

    /// <summary>
    /// Sends this object's values through a data adapter: each discovered parameter takes its value
    /// from the DataRow column named in SourceColumn.
    /// </summary>
    public void Update(DbTransaction transaction)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_UPDATE";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName);
      db.DiscoverParameters(dbCommand);

      dbCommand.Parameters["@tag"].SourceColumn = "Tag";
      dbCommand.Parameters["@description"].SourceColumn = "Description";
      dbCommand.Parameters["@repeatFlg"].SourceColumn = "Repeat_flg";

      ds = new DataSet();
      MapTo(ds);
      // AcceptChanges marks the new row Unchanged and SetModified then marks it Modified, so the
      // adapter runs the update command for it; an Added row would need the insert command, which
      // is passed as null.
      ds.AcceptChanges();
      ds.Tables[0].Rows[0].SetModified();

      // UpdateBehavior.Standard applies only without a transaction; with one, the row is updated
      // inside the caller's transaction.
      if (transaction == null)
        db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, UpdateBehavior.Standard);
      else
        db.UpdateDataSet(ds, TABLE_NAME, null, dbCommand, null, transaction);
    }

    public void Update()
    {
      Update((DbTransaction)null);
    }
    #endregion

    #region Delete Methods
    /// <summary>
    /// Tag is bound as the delete procedure's positional parameter value, null included.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Delete, false)]
    public static void Delete(System.Nullable<int> tag, DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName, tag);
      if (transaction != null)
      {
        db.ExecuteNonQuery(dbCommand, transaction);
      }
      else
      {
        db.ExecuteNonQuery(dbCommand);
      }
    }

    [DataObjectMethod(DataObjectMethodType.Delete, true)]
    public static void Delete(System.Nullable<int> tag)
    {
      Delete(tag, null);
    }

    /// <summary>
    /// Deletes the row whose tag equals this object's Tag property.
    /// </summary>
    public void Delete(DbTransaction transaction)
    {
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_DELETE";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName, Tag);
      if (transaction != null)
      {
        db.ExecuteNonQuery(dbCommand, transaction);
      }
      else
      {
        db.ExecuteNonQuery(dbCommand);
      }
    }

    public void Delete()
    {
      Delete((DbTransaction)null);
    }

    #endregion

    #region Search Methods
    /// <summary>
    /// Each argument, null or not, goes to the search procedure positionally; the result table is
    /// renamed so MapFrom(DataSet) finds it under TABLE_NAME.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, false)]
    public static MarcTag[] Search(System.Nullable<int> tag, string description, System.Nullable<bool> repeatFlg)
    {
      DataSet ds = new DataSet();
      Database db = DatabaseFactory.CreateDatabase();
      string storedProcName = "[iLibrary].MarcTag_SEARCH";
      DbCommand dbCommand = db.GetStoredProcCommand(storedProcName, tag, description, repeatFlg);
      ds = db.ExecuteDataSet(dbCommand);
      ds.Tables[0].TableName = TABLE_NAME;
      return MapFrom(ds);
    }

    /// <summary>
    /// Uses the property values of searchObject as the search arguments.
    /// </summary>
    public static MarcTag[] Search(MarcTag searchObject)
    {
      return Search(searchObject.Tag, searchObject.Description, searchObject.RepeatFlg);
    }

    /// <summary>
    /// Calls the search procedure with every argument null.
    /// </summary>
    [DataObjectMethod(DataObjectMethodType.Select, true)]
    public static MarcTag[] Search()
    {
      return Search(default(System.Nullable<int>), default(string), default(System.Nullable<bool>));
    }
    #endregion

    /// <summary>
    /// Serves as the DataTable name for MapTo and MapFrom(DataSet) and as the table name given to
    /// UpdateDataSet.
    /// </summary>
    private static readonly string TABLE_NAME = "[iLibrary].[MarcTag]";

  }
}
