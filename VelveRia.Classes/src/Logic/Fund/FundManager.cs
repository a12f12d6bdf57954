/*
 * Edits a list of fee items for a term and keeps a running total, then saves each item as a
 * FundSetup row for the current user's school. Items are held in a DataTable whose amounts are
 * stored as strings. An edit key picks between appending a row and changing or removing the row at
 * that index. Every change to the total goes through the TotalAmount setter, which adds or
 * subtracts depending on the edit key. save and DeleteFees replace or delete the term's stored
 * rows.
 */
using System;
using System.Linq;
using System.Data;
using System.Collections.Generic;
using System.Web;
using VelveRia.Classes.Utilities.Services;
using VelveRia.Classes.Data.School;
using VelveRia.Classes.Utilities;

namespace VelveRia.Classes.Logic.Fund
{
    /// <summary>
    /// The fee list, edit key, total, term and student are kept in the current user's session, so each
    /// user has their own. setFeesItemColumns must run first because the table starts out null.
    /// </summary>
    public class FundManager
    {
        /// <summary>
        /// Amount is kept as a string and parsed with float.Parse each time the total changes, so a
        /// non-numeric amount throws FormatException.
        /// </summary>
        static DataTable _feesltemlist { get { return (DataTable)HttpContext.Current.Session["FundManager._feesltemlist"]; } set { HttpContext.Current.Session["FundManager._feesltemlist"] = value; } }
        /// <summary>
        /// -1 means new rows are appended, and a value of 0 or more is the index of the row being
        /// edited or removed. It reads 0 if the session has no entry.
        /// </summary>
        static int _feesltemEditKey { get { return (int)(HttpContext.Current.Session["FundManager._feesltemEditKey"] ?? 0); } set { HttpContext.Current.Session["FundManager._feesltemEditKey"] = value; } }
        static float _TotalAmount { get { return (float)(HttpContext.Current.Session["FundManager._TotalAmount"] ?? 0f); } set { HttpContext.Current.Session["FundManager._TotalAmount"] = value; } }

        static string _termID { get { return (string)HttpContext.Current.Session["FundManager._termID"]; } set { HttpContext.Current.Session["FundManager._termID"] = value; } }
        public static String TermID
        {
            get { return _termID; }
            set
            { _termID = value; }
        }

        static string _studentID { get { return (string)HttpContext.Current.Session["FundManager._studentID"]; } set { HttpContext.Current.Session["FundManager._studentID"] = value; } }
        public static String StudentID
        {
            get { return _studentID; }
            set
            { _studentID = value; }
        }
    
        public static void setFeesItemColumns(){
            _feesltemlist = new DataTable();
            _feesltemlist.Columns.Add("FeesItemID", typeof(string));
            _feesltemlist.Columns.Add("ItemName", typeof(string));
            _feesltemlist.Columns.Add("Amount", typeof(string));
            _feesltemEditKey = -1;
            _TotalAmount = 0;
        }

        public static void addToFeelist(string itemID, string txtName, string txtamount)
        {
            addToFeeslist(itemID, txtName, txtamount);
        }

        /// <summary>
        /// Appends a row when the edit key is negative, or otherwise overwrites the row at the edit
        /// key.
        /// </summary>
        public static void addToFeeslist(string FeesItemID, string ItemName, string Amount)
        {
            float _ToDeductFromTotal = 0;

            if (_feesltemEditKey < 0)
            {
                _feesltemlist.Rows.Add(FeesItemID, ItemName, Amount);
            }
            else
            {
                _feesltemlist.Rows[_feesltemEditKey][0] = FeesItemID;
                _feesltemlist.Rows[_feesltemEditKey][1] = ItemName;
                _ToDeductFromTotal = float.Parse(_feesltemlist.Rows[_feesltemEditKey][2].ToString());
                _feesltemlist.Rows[_feesltemEditKey][2] = Amount;
            }
            // The first assignment takes the old amount off the total and resets the edit key to
            // -1, so the second assignment adds the new amount. For example, with a total of 200,
            // editing a row from "50" to "80" gives 150 and then 230. When appending, the first
            // assignment adds 0.
            TotalAmount = _ToDeductFromTotal;
            TotalAmount = float.Parse(Amount);

        }


        /// <summary>
        /// Assigning to this property changes the total instead of replacing it. With the edit key
        /// at 0 or more, the value is subtracted and the key goes back to -1. Otherwise the value
        /// is added.
        /// </summary>
        public  static float TotalAmount
        {
            set 
                {
                        if (_feesltemEditKey >= 0)
                        {
                            _TotalAmount -= value;
                                _feesltemEditKey = -1;
                        }
                        else
                        {
                            _TotalAmount += value;
                        }
                }
    
            get { return _TotalAmount; }

          
        }

       
        public static int FeesltemEditKey
        {
            set {
                _feesltemEditKey = value;
            }
            get {
                return _feesltemEditKey;
            }
        }


        /// <summary>
        /// Appends the rows of the given table, which must have FeesItemID, ItemName and Amount
        /// columns, to the existing list without clearing it first.
        /// </summary>
        public static DataTable feesItemsList
        {
            set
            {
                for (int _ctr = 0; _ctr < value.Rows.Count; _ctr++)
                {
                    _feesltemlist.Rows.Add(value.Rows[_ctr]["FeesItemID"], value.Rows[_ctr]["ItemName"], value.Rows[_ctr]["Amount"]);
                    // If the edit key is 0 or more when this starts, the first row's amount is
                    // subtracted instead of added, and the key is reset.
                    TotalAmount = float.Parse(value.Rows[_ctr]["Amount"].ToString());
                }
            }
            get { return _feesltemlist; }//return fees list for binding
        }

        /// <summary>
        /// Setting the edit key makes the TotalAmount assignment subtract that row's amount and
        /// reset the key before the row is deleted. For example, a total of 230 with row "80"
        /// removed gives 150.
        /// </summary>
        public static void RemoveFeesItem(int Key)
        {
            _feesltemEditKey = Key;
            TotalAmount = float.Parse(_feesltemlist.Rows[_feesltemEditKey][2].ToString()); 
            _feesltemlist.Rows[Key].Delete();

        }

        /// <summary>
        /// The edit key is set to 0 so that the self-assignment subtracts the whole total. A total
        /// of 230 becomes 0, and the key goes back to -1.
        /// </summary>
        public static void clearFeesItem()
        {
            _feesltemlist.Rows.Clear();
            _feesltemEditKey = 0;
            TotalAmount = TotalAmount;
        }

        /// <summary>
        /// Returns false straight away when the list is empty.
        /// </summary>
        public static bool save(string termID)
        {
            if (_feesltemlist.Rows.Count <= 0)
            {
                return false;
            }

            // The new fund rows are written before the term's old rows are deleted. A failed insert
            // deletes the new rows already written, keeps the old ones and returns false.
            bool success = false;
            // The current user's school ID limits both the search for old rows and the new rows
            // written.
            string schoolid = new GetUser().SchoolID;
            FundSetup search = new FundSetup();
            search.TermID = termID;
            search.SchoolID = schoolid;
            // The old rows are read before any insert, so this array never includes rows written
            // by this call.
            FundSetup[] oldFees = FundSetup.Search(search);
            List<FundSetup> written = new List<FundSetup>();
            StringFunctions fun = new StringFunctions();
            GenerateID gen = new GenerateID("FS", "", "FundSetup", "FundID", 3, 6);
            try
            {
                int i = 0;
                while (i < _feesltemlist.Rows.Count)
                {
                    // Each row gets its own FundSetup and a newly generated FundID.
                    FundSetup setup = new FundSetup();
                    setup.FundID = gen.getID(5, "velveria");
                    setup.SchoolID = schoolid;
                    setup.FeesItemID = _feesltemlist.Rows[i][0].ToString();
                    setup.TermID = termID;
                    // A non-numeric amount throws inside the try block, which leads to the catch
                    // below.
                    setup.Amount = double.Parse(_feesltemlist.Rows[i][2].ToString());
                    setup.Insert();
                    written.Add(setup);
                    i++;

                    success = true;
                }

            }
            catch
            {
                foreach (FundSetup setup in written) setup.Delete();
                success = false;
            }

            if (success) foreach (FundSetup old in oldFees) old.Delete();
            return success;
        }

        /// <summary>
        /// Deletes every FundSetup row for this term and school and always returns true. An
        /// exception from a delete is passed on to the caller.
        /// </summary>
        public static bool DeleteFees(string termID)
        {
            string schoolid = new GetUser().SchoolID;
            FundSetup search = new FundSetup();
            search.TermID = termID;
            search.SchoolID = schoolid;
            FundSetup[] item = FundSetup.Search(search);
            for (int i = 0; i < item.Length; i++)
            {
                item[i].Delete();
            }

            return true;
        }

        /// <summary>
        /// An instance method, unlike the rest. It returns the table from [velveria].[getTermFund],
        /// with the school ID and term passed as named parameters.
        /// </summary>
        public DataTable getTermFund(string TermID)
        {
            string schoolid = new GetUser().SchoolID;
            DataUtil dutil = new DataUtil(); 
            string[] parm ={ "@SchoolID", "@Term" };
            string[] val ={ schoolid, TermID };

            return dutil.fetchData("[velveria].[getTermFund]", parm, val);
        }  
        
        
       
    }
}
