/*
 * Keeps an unsaved fees setup for the current web user in ASP.NET session state: a table of fee
 * items with a running total, a table of class, term and boarding rows, an edit index for each
 * table, a save mode, and a term and student for additional fees. Pages call setFeesItemColumns
 * and setclassItemColumns first to create the tables. They then add, edit or remove rows, setting
 * an edit key before an add call to overwrite that row instead of appending. save writes one
 * FeesSetup record for each pair of fee item and class row inside a single SQL transaction, while
 * saveAdditionalFees writes a student's AdditionalStudentFees the same way. The remaining methods
 * read fee data through stored procedures or delete FeesSetup rows with built SQL.
 */
using System;
using System.Data;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using VelveRia.Classes.Utilities.Services;
using VelveRia.Classes.Utilities;
using System.Data.SqlClient;
using VelveRia.Classes.Data.School;

namespace VelveRia.Classes.Utilities.FeesSetupManager
{
    /// <summary>
    /// Holds unsaved fees and class items and saves the fees setup
    /// </summary>
    public class FeesSetupManager
    {
       
        // Unsaved setup state is kept per user session
        private static DataTable _feesltemlist { get { return (DataTable)HttpContext.Current.Session["FeesSetupManager._feesltemlist"]; } set { HttpContext.Current.Session["FeesSetupManager._feesltemlist"] = value; } }
        /// <summary>
        /// Mode falls back to Edit when the session holds no value, because Edit is 0 and Mode
        /// returns default(SaveMode).
        /// </summary>
        public enum SaveMode { Edit = 0, Add = 1, Delete = 2 }

          /// <summary>
          /// TermID and StudentID choose whose additional fees saveAdditionalFees writes and
          /// DeleteAddFees removes.
          /// </summary>
          public static string TermID { get { return (string)HttpContext.Current.Session["FeesSetupManager.TermID"]; } set { HttpContext.Current.Session["FeesSetupManager.TermID"] = value; } }
          public static string StudentID { get { return (string)HttpContext.Current.Session["FeesSetupManager.StudentID"]; } set { HttpContext.Current.Session["FeesSetupManager.StudentID"] = value; } }

        /// <summary>
        /// A value of -1 means the next add appends, and a value of 0 or more is the index of the
        /// row it overwrites. Without a session value the getter returns 0, so setFeesItemColumns
        /// sets -1 to make the first add append.
        /// </summary>
        private static int _feesltemEditKey { get { return (int)(HttpContext.Current.Session["FeesSetupManager._feesltemEditKey"] ?? 0); } set { HttpContext.Current.Session["FeesSetupManager._feesltemEditKey"] = value; } }
        /// <summary>
        /// Running sum of the fee amounts, changed only through the TotalAmount setter.
        /// </summary>
        private static float _TotalAmount { get { return (float)(HttpContext.Current.Session["FeesSetupManager._TotalAmount"] ?? 0f); } set { HttpContext.Current.Session["FeesSetupManager._TotalAmount"] = value; } }
        /// <summary>
        /// Hold Unsaved feess items
        /// add
        /// edit
        /// delete
        /// </summary>
        public static void setFeesItemColumns()
        {
            // Replaces any unsaved items with a new empty table. It must run before any other
            // fee-item member, since they all use this table. Amounts are kept as text and parsed
            // as numbers when the total changes, so text that is not a number throws there.
            _feesltemlist = new DataTable();

            //set column list
            _feesltemlist.Columns.Add("FeesItemID", typeof(string));
            _feesltemlist.Columns.Add("ItemName", typeof(string));
            _feesltemlist.Columns.Add("Amount", typeof(string));

            _feesltemEditKey = -1;
            _TotalAmount = 0;
        }

        /// <summary>
        /// add new feed item
        /// </summary>
        public static void addToFeeslist(string txtName, string txtamount)
        {
            // The name serves as both FeesItemID and ItemName.
            addToFeeslist(txtName, txtName, txtamount);
        }
        public static void addToFeeslist(string FeesItemID, string ItemName, string Amount)
        {
            float preTotal = 0;

            if (_feesltemEditKey < 0)
            {
                _feesltemlist.Rows.Add(FeesItemID, ItemName, Amount);
            }
            else //edit
            {
                _feesltemlist.Rows[_feesltemEditKey][0] = FeesItemID;
                _feesltemlist.Rows[_feesltemEditKey][1] = ItemName;

                // The old amount is kept so the total can drop it. With a total of 300 and row 1
                // changing from 100 to 150, TotalAmount = preTotal sees edit key 1, subtracts 100
                // and resets the key to -1, then this method's last line adds 150, giving 350.
                preTotal = float.Parse(_feesltemlist.Rows[_feesltemEditKey][2].ToString());

                _feesltemlist.Rows[_feesltemEditKey][2] = Amount;
            }

            //calculate Total amount
            TotalAmount = preTotal;
            // When appending, preTotal is 0 and the key is negative, so the first call adds
            // nothing and this one adds the new amount.
            TotalAmount = float.Parse(Amount);//post total
        }

        /// <summary>
        /// Assigning does not replace the total. With an edit key of 0 or more, the setter
        /// subtracts the value and ends edit mode by setting the key to -1; otherwise it adds the
        /// value.
        /// </summary>
        public static float TotalAmount
        {
            get
            {
                return _TotalAmount;
            }
            set
            {
                //if in edit mode
                if (_feesltemEditKey >= 0)
                {
                    _TotalAmount -= value;
                    _feesltemEditKey = -1;
                }
                else //just add
                {
                    _TotalAmount += value;
                }
            }
        }
        /// <summary>
        /// Set to a row index before addToFeeslist to overwrite that row; the next TotalAmount
        /// assignment resets it to -1.
        /// </summary>
        public static int FeesltemEditKey
        {
            get { return _feesltemEditKey; }
            set { _feesltemEditKey = value; }
        }

        public static DataTable feesItemsList
        {
            get { return _feesltemlist; }
            // Appends the rows of the given table, which must have FeesItemID, ItemName and Amount
            // columns, rather than replacing the current list.
            set
            {
                for (int i = 0; i < value.Rows.Count; i++)
                {
                    _feesltemlist.Rows.Add(value.Rows[i]["FeesItemID"]
                                           , value.Rows[i]["ItemName"]
                                           , value.Rows[i]["Amount"]);

                    // Each appended amount goes through the TotalAmount setter, which adds it only
                    // while the edit key is negative.
                    TotalAmount = float.Parse(value.Rows[i]["Amount"].ToString());
                }
            }
        }
        public static void RemoveFeesItem(int Key)
        {
            // Setting the key first makes the next assignment subtract this row's amount from the
            // total and reset the key to -1.
            _feesltemEditKey = Key;
            TotalAmount = float.Parse(_feesltemlist.Rows[_feesltemEditKey][2].ToString());

            // The rows here were added and never accepted, so Delete removes the row from Rows and
            // the indexes of later rows move down by one.
            _feesltemlist.Rows[Key].Delete();
        }

        public static void clearFeesItem()
        {

            _feesltemlist.Rows.Clear();
            // A key of 0 puts the TotalAmount setter in edit mode, so assigning the total to
            // itself subtracts all of it, leaving 0, and resets the key to -1.
            _feesltemEditKey = 0;
            VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager.TotalAmount = VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager.TotalAmount;
        }

        private static DataTable _classltemlist { get { return (DataTable)HttpContext.Current.Session["FeesSetupManager._classltemlist"]; } set { HttpContext.Current.Session["FeesSetupManager._classltemlist"] = value; } }
        /// <summary>
        /// Follows the same conventions as the fee-item edit key: -1 appends, and 0 is returned
        /// when the session has no value.
        /// </summary>
        private static int _classltemEditKey { get { return (int)(HttpContext.Current.Session["FeesSetupManager._classltemEditKey"] ?? 0); } set { HttpContext.Current.Session["FeesSetupManager._classltemEditKey"] = value; } }

        /// <summary>
        /// Hold Unsaved Class items
        /// add
        /// edit
        /// delete
        /// </summary>
        public static void setclassItemColumns()
        {
            // Columns 3, 4 and 5 (Boarding, TermID, ClassID) are read by index in save, so this
            // order must hold.
            _classltemlist = new DataTable();
            //set column list
            _classltemlist.Columns.Add("AccYear", typeof(string));
            _classltemlist.Columns.Add("Term", typeof(string));
            _classltemlist.Columns.Add("Class", typeof(string));
            _classltemlist.Columns.Add("Boarding", typeof(bool));

            _classltemlist.Columns.Add("TermID", typeof(string));
            _classltemlist.Columns.Add("ClassID", typeof(string));
            _classltemEditKey = -1;
        }

        /// <summary>
        /// add new class item
        /// </summary>
        public static void addToClasslist(string AccYear, string Term, string Class,
                                                bool Boarding,string TermID, string ClassID)
        {
            // A negative key appends; otherwise the row at the key is overwritten and the key is
            // reset to -1, so each edit applies to one add only.
            if (_classltemEditKey < 0)
            {
                _classltemlist.Rows.Add(AccYear, Term, Class, Boarding, TermID, ClassID);
            }
            else //edit
            {
                _classltemlist.Rows[_classltemEditKey][0] = AccYear;
                _classltemlist.Rows[_classltemEditKey][1] = Term;
                _classltemlist.Rows[_classltemEditKey][2] = Class;
                _classltemlist.Rows[_classltemEditKey][3] = Boarding;

                _classltemlist.Rows[_classltemEditKey][4] = TermID;
                _classltemlist.Rows[_classltemEditKey][5] = ClassID;

                _classltemEditKey = -1;
            }
        }
        public static int ClassltemEditKey
        {
            get { return _classltemEditKey; }
            set { _classltemEditKey = value; }
        }
        public static DataTable classItemsList
        {
            get { return _classltemlist; }
            set
            {
                for (int i = 0; i < value.Rows.Count; i++)
                {
                    // The source table uses different names (AcademicYear, TermName, ClassName)
                    // that map onto AccYear, Term and Class. Its rows are appended to the current
                    // list.
                    _classltemlist.Rows.Add(value.Rows[i]["AcademicYear"]
                                              , value.Rows[i]["TermName"]
                                              , value.Rows[i]["ClassName"]
                                              , value.Rows[i]["Boarding"]
                                              , value.Rows[i]["TermID"]
                                              , value.Rows[i]["ClassID"]);
                }
            }
        }
        public static void RemoveClassItem(int Key)
        {
            // Leaves the class edit key unchanged.
            _classltemlist.Rows[Key].Delete();
        }

        public static void clearClassItem()
        {
            _classltemlist.Rows.Clear();
        }
        
        public static SaveMode Mode { get { return (SaveMode)(HttpContext.Current.Session["FeesSetupManager.Mode"] ?? default(SaveMode)); } set { HttpContext.Current.Session["FeesSetupManager.Mode"] = value; } }


        /// <summary>
        /// Checks each class row against saved FeesSetup records. On the first match it shows an
        /// alert naming the class, term and boarding, then stops and returns false. Boarding passes
        /// through ToString as "True" or "False", which checkIfFessExist parses back.
        /// </summary>
        private static bool validateAdd()
        {
            bool Valid = true;
            for (int i = 0; i < _classltemlist.Rows.Count; i++)
            {
                if (checkIfFessExist(_classltemlist.Rows[i]["TermID"].ToString()
                                    , _classltemlist.Rows[i]["ClassID"].ToString()
                                    , _classltemlist.Rows[i]["Boarding"].ToString()))
                {
                    Alert.Show("Fees for (Class: " + _classltemlist.Rows[i]["Class"].ToString()
                        + ", Term: " + _classltemlist.Rows[i]["Term"].ToString()
                        + ", Boarding: " + _classltemlist.Rows[i]["Boarding"].ToString()
                        + ") has already been set!");
                    Valid = false;
                    break;
                }
            }
            return Valid;
        }
        public static bool saveAdditionalFees()
        {
            // An empty fee list returns false before any connection is opened.
            if (_feesltemlist.Rows.Count <= 0)
            {
                return false;
            }
            else //add mode
            {
                string schoolID = new GetUser().SchoolID;
                AdditionalStudentFees addfees = new AdditionalStudentFees();
                // A single GenerateID supplies every AddFeesID, each one fetched inside the
                // transaction.
                GenerateID studentAdd = new GenerateID("AF", "", "AdditionalStudentFees", "AddFeesID", 3, 5);
                // The old fees are deleted and the new ones inserted in one transaction, so a save
                // that fails keeps the student's fees as they were.
                SqlConnection conn = new SqlConnection(new ConnString().ConnectString);
                conn.Open();
                SqlTransaction tran = conn.BeginTransaction();
                try
                {
                    // In Edit mode the student's existing additional fees for the session term are
                    // deleted first. A false result rolls back, and the finally block still closes
                    // the connection on that return.
                    if (FeesSetupManager.Mode == SaveMode.Edit)
                    {
                        if (!FeesSetupManager.DeleteAddFees(tran))
                        {
                            tran.Rollback();
                            return false;
                        }
                    }

                    //Read Additional Fees rows
                    for (int fes = 0; fes < _feesltemlist.Rows.Count; fes++)
                    {
                        // One AdditionalStudentFees instance is reused, and the fields set here
                        // are reassigned for each row before Insert.
                        addfees.AddFeesID = studentAdd.getID(3, "myfinance", tran);
                        addfees.SchoolID = schoolID;
                        addfees.TermID = FeesSetupManager.TermID; 
                        addfees.StudentID = FeesSetupManager.StudentID;
                        // Every row is saved as a charge, with Credit set to false.
                        addfees.Credit = false;
                        //add item amount
                        addfees.Amount = double.Parse(_feesltemlist.Rows[fes]["Amount"].ToString());
                        addfees.ItemName = _feesltemlist.Rows[fes]["ItemName"].ToString();
                        addfees.Insert(tran);
                    }
                    tran.Commit();
                }
                catch
                {
                    // Any exception from the deletes or inserts rolls back everything and returns
                    // false.
                    tran.Rollback();
                    return false;
                }
                finally
                {
                    conn.Close();
                }
                return true;
            }
        }

        public static bool save()
        {
            //fees and class must be etered to set fees
            if (_feesltemlist.Rows.Count <= 0 || _classltemlist.Rows.Count <= 0)
            {
                return false;
            }
            else //add mode
            {
                // The duplicate check runs only in Add mode; Edit mode removes the matching
                // records before inserting instead.
                if (Mode == SaveMode.Add)
                {
                    if (!validateAdd())
                        return false;
                }
                
                string schoolID = new GetUser().SchoolID;
                bool result = false;
                FeesSetup fees = new FeesSetup();
                StringFunctions sfun = new StringFunctions();

                GenerateID feesID = new GenerateID("FS", "", "FeesSetup", "FeesID", 3, 6);
                // The old fees are deleted and the new ones inserted in one transaction, so a save
                // that fails keeps the fees as they were.
                SqlConnection conn = new SqlConnection(new ConnString().ConnectString);
                conn.Open();
                SqlTransaction tran = conn.BeginTransaction();
                try
                {
                    if (Mode == SaveMode.Edit)
                    {
                        if (!DeleteFees(tran))
                        {
                            tran.Rollback();
                            return false;
                        }
                    }

                    // Writes the cross product of the two lists: 2 fee items and 3 class rows give
                    // 6 FeesSetup inserts.
                    for (int fes = 0; fes < _feesltemlist.Rows.Count; fes++)
                    {
                        for (int cla = 0; cla < _classltemlist.Rows.Count; cla++)
                        {
                            // A new FeesID is fetched inside the transaction for each insert, and
                            // the one FeesSetup instance is refilled every time.
                            fees.FeesID = feesID.getID(5, "velveria", tran);
                            fees.SchoolID = schoolID;
                            //item ID
                            fees.FeesItemID = _feesltemlist.Rows[fes][0].ToString();

                            //after year id
                            fees.TermID = _classltemlist.Rows[cla][4].ToString(); //fees period
                            fees.ClassID = _classltemlist.Rows[cla][5].ToString(); //class
                            // Boarding is stored as a bool, so ToString gives "True" or "False",
                            // which bool.Parse reads back.
                            fees.Boarding = bool.Parse(_classltemlist.Rows[cla][3].ToString()); //Boarding

                            //add item amount
                            fees.Amount = double.Parse(_feesltemlist.Rows[fes][2].ToString());

                            fees.Insert(tran);
                        }
                    }
                    tran.Commit();
                    // result becomes true only after Commit succeeds; any exception rolls back and
                    // leaves it false.
                    result = true;
                }
                catch
                {
                    tran.Rollback();
                    result = false;
                }
                finally
                {
                    conn.Close();
                }
                return result;
            }
        }
        public DataTable getTermFees(string TermID)
        {
            return getTermFees(TermID, null, null);
        }
        public DataTable getTermFees(string TermID, string ClassID)
        {
            return getTermFees(TermID, ClassID, null);
        }

        /// <summary>
        /// The shorter overloads pass null for the omitted class and boarding. Names and values are
        /// paired by position, and the school comes from the current user.
        /// </summary>
        public DataTable getTermFees(string TermID, string ClassID, string Boarding)
        {
            string schoolID = new GetUser().SchoolID;

            DataUtil data = new DataUtil();
            string[] paraNames = { "@SchoolID", "@Term", "@Class", "@Boarding" };
            string[] paraValues = { schoolID, TermID, ClassID, Boarding};
            return data.fetchData("[velveria].[getTermFees]", paraNames, paraValues);
        }

        public DataTable getClassFees(string TermID, string ClassID, bool boarding)
        {
            string schoolID = new GetUser().SchoolID;

            DataUtil data = new DataUtil();
            string[] paraNames = { "@SchoolID", "@Term", "@ClassID", "@Boarding" };
            // Boarding is sent as the text "True" or "False".
            string[] paraValues = { schoolID, TermID, ClassID, boarding.ToString() };
            return data.fetchData("[velveria].[getClassFees]", paraNames, paraValues);
        }

        public DataTable getTermFund(string TermID)
        {
            string schoolID = new GetUser().SchoolID;
            DataUtil data = new DataUtil();
            string[] paraNames = { "@SchoolID", "@Term" };
            string[] paraValues = { schoolID, TermID };
            return data.fetchData("[velveria].[getTermFund]", paraNames, paraValues);
        }

        /// <summary>
        /// Boarding must be text that bool.Parse accepts. Returns true when Search finds any record
        /// for this school, term, class and boarding.
        /// </summary>
        public static bool checkIfFessExist(string TermID, string ClassID, string Boarding)
        {
            FeesSetup studtrans = new FeesSetup();
            string schoolID = new GetUser().SchoolID;
            studtrans.SchoolID = schoolID;
            studtrans.TermID = TermID;
            studtrans.ClassID = ClassID;
            studtrans.Boarding = bool.Parse(Boarding);

            FeesSetup[] trans = FeesSetup.Search(studtrans);
            
            if (trans.Length > 0) return true;
            else return false;
        }

        // Escapes a value for use inside a quoted SQL string literal
        private static string SqlQuote(string value)
        {
            // Doubles each single quote so the value stays inside its quoted literal, for example
            // a'b becomes a''b; null is returned unchanged.
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Runs outside any transaction and returns whatever CustomUpdate reports.
        /// </summary>
        public static bool DeleteFees(string TermID, string ClassID, string Boarding)
        {
            DataUtil datutil = new DataUtil();
            string schoolID = new GetUser().SchoolID;
            string sql = "delete from velveria.feessetup where SchoolID='" + SqlQuote(schoolID)
                        +"'and termID='"+ SqlQuote(TermID)
                        + "' and ClassID='" + SqlQuote(ClassID)
                        +"' and Boarding='"+SqlQuote(Boarding)+"'";
            return datutil.CustomUpdate(sql);
        }

        /// <summary>
        /// Matches records by the session TermID and StudentID and the user's school. The search
        /// runs without the transaction, while each delete runs within it. Any exception returns
        /// false, which makes saveAdditionalFees roll back.
        /// </summary>
        public static bool DeleteAddFees(SqlTransaction transaction)
        {
            string schoolID = new GetUser().SchoolID;
            AdditionalStudentFees studtrans = new AdditionalStudentFees();
            studtrans.SchoolID = schoolID;
            studtrans.TermID = TermID;
            studtrans.StudentID = StudentID;
            try
            {
                AdditionalStudentFees[] trans = AdditionalStudentFees.Search(studtrans);
                for (int x = 0; x < trans.Length; x++)
                {
                    trans[x].Delete(transaction);
                }
            }
            catch
            {
                return false;
            }
            return true;
        }


        /// <summary>
        /// Issues one delete per class row, all within the caller's transaction, and stops at the
        /// first delete that reports false. With no class rows the result stays false, but save
        /// calls it only when there is at least one row.
        /// </summary>
        public static bool DeleteFees(SqlTransaction transaction)
        {
           DataUtil datutil = new DataUtil();
           string schoolID = new GetUser().SchoolID;
           bool Valid = false;
           for (int i = 0; i < _classltemlist.Rows.Count; i++)
            {
                // Boarding is compared as the text "True" or "False" from the class row's bool
                // value.
                string sql = "delete from velveria.feessetup where SchoolID='" + SqlQuote(schoolID)
                             +"'and termID='"+ SqlQuote(_classltemlist.Rows[i]["TermID"].ToString())
                             +"' and ClassID='"+SqlQuote(_classltemlist.Rows[i]["ClassID"].ToString())
                             +"' and Boarding='"+SqlQuote(_classltemlist.Rows[i]["Boarding"].ToString())+"'";
                Valid = datutil.CustomUpdate(sql, transaction);
                if (!Valid) break;
            }
                return Valid;
        }
    }
}
