/*
 * Works out and records each student's outstanding fee and fund items against the finance
 * database. getFeesItems and getFundItems start from a stored-procedure list for the current
 * user's school and put brought-forward balances at the top. They then apply additional fees and
 * scholarship percentages where relevant, and finally reduce or drop items using the itemised
 * payment records. The save methods spread a lump payment over those items in table order and
 * write the payment records that later calls read back. Report lines are saved separately by
 * receipt number. The school ID is fetched from GetUser inside each method rather than passed in.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using VelveRia.Classes.Utilities.Services;
using System.Data;
using System.Data.SqlClient;
using VelveRia.Classes.Data.School;

namespace VelveRia.Classes.Utilities
{
    public class StudentFees
    {
        public StudentFees()
        {
        }

        /// <summary>
        /// Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. O'Neil
        /// becomes O''Neil. Null stays null, and C# concatenation then turns it into an empty
        /// string, so the query compares against ''.
        /// </summary>
        private static string EscapeSql(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Returns all matching rows, but addBalFwdItem reads only the Amount of the first one.
        /// </summary>
        public DataTable getBalBForward(string StudentID)
        {
            DataUtil utl = new DataUtil();
            string sql = "select * from myfinance.BalBForward where StudentID='" + EscapeSql(StudentID) + "'";
            return utl.fetchData(sql, true);
        }
        /// <summary>
        /// Fund counterpart of getBalBForward; addFundBalFwdItem reads only the first row's Amount.
        /// </summary>
        public DataTable getFundBalBForward(string StudentID)
        {
            DataUtil utl = new DataUtil();
            string sql = "select * from myfinance.FundBalBForward where StudentID='" + EscapeSql(StudentID) + "'";
            return utl.fetchData(sql, true);
        }
        /// <summary>
        /// The term subquery is compared with '=', so it expects exactly one term flagged current.
        /// With none flagged, no payments match.
        /// </summary>
        public DataTable getStudentPayments(string StudentID)
        {
            DataUtil utl = new DataUtil();
            string sql = "select tpmt.StudentID,tpmt.Amount,tpmt.PaymentDate,tpmt.ReceiptNo,tpmt.Payee " +
          " from myfinance.FeesPayment tpmt where tpmt.TermID=" +
          "(Select TermID from velveria.Term where IsCurrent='True') and tpmt.StudentID='" + EscapeSql(StudentID) + "'";
            return utl.fetchData(sql, true);
        }



        /// <summary>
        /// Joins the term to its school year so the caller also gets the academic year of whichever
        /// term is flagged current.
        /// </summary>
        public DataTable getCurrentTerm()
        {
            DataUtil utl = new DataUtil();
            string sql = "Select t.TermID,t.TermName,y.AcademicYear from velveria.Term t inner join velveria.SchoolYear y on y.YearID=t.YearID where t.IsCurrent='True'";
            return utl.fetchData(sql, true);
        }
       /// <summary>
       /// Order matters here. Brought-forward rows go on top, additional fees go at the bottom, and
       /// the scholarship is then applied to every row, including those two kinds. Paid amounts are
       /// subtracted last, against the already discounted amounts.
       /// </summary>
       public DataTable getFeesItems(string StudentID,string ClassID,string TermID)
       {        
            GetUser usr = new GetUser();
            string SchoolID = usr.SchoolID;
            // A student with any DormID counts as boarding. The flag is passed to the procedure as
            // the string "true" or "false".
            StudentClasses std = StudentClasses.Get(StudentID, SchoolID, TermID);
            string boarding;
            if (string.IsNullOrEmpty(std.DormID))
                boarding = "false";
            else
                boarding = "true";

            DataUtil utl = new DataUtil();
            // Parameter names and values are paired by position, so both arrays must keep the same
            // order.
            string[] parms = new string[] { "@SchoolID", "@ClassID", "@TermID","@Boarding" };
            string[] vals = new string[] { SchoolID, ClassID, TermID, boarding };

           // Later steps fill rows through ItemArray, so the first three columns are taken as item
           // ID, name and amount. They also read the columns FeesItemID, ItemName and Amount by
           // name.
           DataTable dt= utl.fetchData("[myfinance].[ClassFessItems]", parms, vals);
           dt = addBalFwdItem(StudentID, dt);
           dt=addAddFeesItem(StudentID, TermID, dt);
           if (!string.IsNullOrEmpty(std.ScholarshipID))
           {
               dt = UpdateSchshipAmount(dt, std.ScholarshipID);
           }
           return RemovePaidItemised(dt, StudentID, TermID);
       }
        
       /// <summary>
       /// Fund counterpart of getFeesItems, with no boarding flag, additional fees or scholarship
       /// step.
       /// </summary>
       public DataTable getFundItems(string TermID,string StudentID)
       {
           GetUser usr = new GetUser();
           string SchoolID = usr.SchoolID;
           DataUtil utl = new DataUtil();
           string[] parms = new string[] { "@SchoolID", "@TermID" };
           string[] vals = new string[] { SchoolID, TermID };

           DataTable dt = utl.fetchData("[myfinance].[TermFundItems]", parms, vals);
           dt = addFundBalFwdItem(StudentID, dt);
           return RemPaidFundItemised(dt, StudentID, TermID);
       }


        /// <summary>
        /// Itemised brought-forward records take priority. Each one is inserted at positions 0, 1,
        /// 2 and so on, so with records A, B and procedure rows C, D the result is A, B, C, D. The
        /// single summary row is used only when no itemised records exist.
        /// </summary>
        private DataTable addFundBalFwdItem(string StudentID, DataTable Feestbl)
        {
            ItemizedFundBF itmz = new ItemizedFundBF();
            itmz.SchoolID = new GetUser().SchoolID;
            itmz.StudentID = StudentID;
            ItemizedFundBF[] itmzArr = ItemizedFundBF.Search(itmz);

            if (itmzArr.Length > 0)
            {
                for (int x = 0; x < itmzArr.Length; x++)
                {
                    DataRow dr = Feestbl.NewRow();
                    object[] obj = new object[] { itmzArr[x].FeesItemID, itmzArr[x].ItemDesc, double.Parse(itmzArr[x].Amount.ToString()) };
                    dr.ItemArray = obj;
                    Feestbl.Rows.InsertAt(dr, x);
                }
            }
            else
            {
                DataTable BFWD = getFundBalBForward(StudentID);
                double amtbfwd = 0;
                if (BFWD.Rows.Count > 0)
                    amtbfwd = Convert.ToDouble(BFWD.Rows[0]["Amount"].ToString());
                else
                    amtbfwd = 0;
                // A zero balance adds no row, but a negative (credit) balance still adds one. The
                // fixed ID "BFWD" lets payment records for that ID reduce it in UpdateFeesTbl.
                if (amtbfwd != 0)
                {
                    string bfwd = "BFWD";
                    DataRow dr = Feestbl.NewRow();
                    object[] obj = new object[] { bfwd, "Balance B/FWD", amtbfwd };
                    dr.ItemArray = obj;
                    Feestbl.Rows.InsertAt(dr, 0);
                }
            }
            return Feestbl;
        }
        /// <summary>
        /// Fees counterpart of addFundBalFwdItem. The ItemizedBalanceForward records it reads are
        /// the ones saveItemizedBalBFWD writes.
        /// </summary>
        private DataTable addBalFwdItem(string StudentID,DataTable Feestbl)
        {
            ItemizedBalanceForward itmz = new ItemizedBalanceForward();
            itmz.SchoolID =new GetUser().SchoolID;
            itmz.StudentID = StudentID;
            ItemizedBalanceForward[] itmzArr= ItemizedBalanceForward.Search(itmz);
           
            if (itmzArr.Length > 0)
            {
                for (int x = 0; x < itmzArr.Length; x++)
                {
                    DataRow dr = Feestbl.NewRow();
                    object[]  obj = new object[] { itmzArr[x].FeesItemID, itmzArr[x].ItemDesc, double.Parse(itmzArr[x].Amount.ToString()) };
                    dr.ItemArray=obj ;
                    Feestbl.Rows.InsertAt(dr, x);
                }
            }
            else
            {
                DataTable BFWD = getBalBForward(StudentID);
                double amtbfwd = 0;
                if (BFWD.Rows.Count > 0)
                {                 
                    amtbfwd = Convert.ToDouble(BFWD.Rows[0]["Amount"].ToString());
                }
                else
                    amtbfwd = 0;

                if (amtbfwd != 0)
                {
                    string bfwd = "BFWD";
                    DataRow dr = Feestbl.NewRow();
                    object[] obj = new object[] { bfwd, "Balance B/FWD", amtbfwd };
                    dr.ItemArray = obj;
                    Feestbl.Rows.InsertAt(dr, 0);
                }

            }
            return Feestbl;
        }
        /// <summary>
        /// Appends the student's additional fees for the term at the end of the table. Each ID is
        /// "ADDF/" plus AddFeesID, e.g. 7 becomes "ADDF/7".
        /// </summary>
        private DataTable addAddFeesItem(string StudentID, string TermID,DataTable Feestbl)
        {
            AdditionalStudentFees addstdFees = new AdditionalStudentFees();
            addstdFees.SchoolID = new GetUser().SchoolID;
            addstdFees.StudentID = StudentID;
            addstdFees.TermID = TermID;
            AdditionalStudentFees[] AddstdFeeArr = AdditionalStudentFees.Search(addstdFees);

            string prefixAdd = "ADDF";
            for (int x = 0; x < AddstdFeeArr.Length; x++)
            {
                DataRow dr = Feestbl.NewRow();
                object[] obj = new object[] { prefixAdd + "/" + AddstdFeeArr[x].AddFeesID, AddstdFeeArr[x].ItemName, double.Parse(AddstdFeeArr[x].Amount.ToString()) };
                dr.ItemArray = obj;
                Feestbl.Rows.Add(dr);
            }
            
            return Feestbl;
        }

        /// <summary>
        /// Applies each itemised payment record for the student and term in turn. A record's own
        /// Amount and Paid set the row's new amount, so several records for one item do not add up;
        /// each later one overwrites the result.
        /// </summary>
        private DataTable RemovePaidItemised(DataTable Feestbl, string StudentID, string TermID)
        {
            ItemizedFeesPayments itmPmts = new ItemizedFeesPayments();
            itmPmts.SchoolID = new GetUser().SchoolID;
            itmPmts.StudentID = StudentID;
            itmPmts.TermID = TermID;

            ItemizedFeesPayments[] itmPmtsArr = ItemizedFeesPayments.Search(itmPmts);

           for (int x = 0; x < itmPmtsArr.Length; x++)
            {
                Feestbl = UpdateFeesTbl(Feestbl, itmPmtsArr[x].FeesItemID, double.Parse(itmPmtsArr[x].Amount.ToString()), double.Parse(itmPmtsArr[x].Paid.ToString()));
            }
           return Feestbl;

        }
        /// <summary>
        /// Fund counterpart of RemovePaidItemised, reading the records saveFundItemized writes.
        /// </summary>
        private DataTable RemPaidFundItemised(DataTable Feestbl, string StudentID, string TermID)
        {
            ItemizedFundPayments itmPmts = new ItemizedFundPayments();
            itmPmts.SchoolID = new GetUser().SchoolID;
            itmPmts.StudentID = StudentID;
            itmPmts.TermID = TermID;
            ItemizedFundPayments[] itmPmtsArr = ItemizedFundPayments.Search(itmPmts);

            for (int x = 0; x < itmPmtsArr.Length; x++)
            {
                Feestbl = UpdateFeesTbl(Feestbl, itmPmtsArr[x].FeesItemID, double.Parse(itmPmtsArr[x].Amount.ToString()), double.Parse(itmPmtsArr[x].Paid.ToString()));

            }
            return Feestbl;
        }

        /// <summary>
        /// Only the first row with the given ID is changed, and with no match the table is returned
        /// as it was. If paid is at least the amount, the row is removed. Otherwise its amount
        /// becomes amount minus paid, e.g. 500 and 200 give 300.
        /// </summary>
        private DataTable UpdateFeesTbl(DataTable Feestbl,string FeesItem,double amount,double AmountPaid)
        {            
            for (int x = 0; x < Feestbl.Rows.Count; x++)
            {
              
                if (Feestbl.Rows[x]["FeesItemID"].ToString() == FeesItem)
                {
                    if (AmountPaid >= amount)
                    {
                      Feestbl.Rows.Remove(Feestbl.Rows[x]);
                    }
                    else 
	                {
                    double Amt=amount - AmountPaid;
                     Feestbl.Rows[x]["Amount"] = Amt;
                    }
                    // Leaving the loop is required after a removal, because the remaining row
                    // indexes have shifted.
                    break;
                }
            }

            return Feestbl;
        }

        private double getSchshipAmount(double FeeAmount,string FeeItemID,string SchshipID)
        {

            string sql = ("select ((swl.Percentage/100)* " + FeeAmount +
                ") as SchAmmt from velveria.ScholarshipWaivingList swl where swl.FeesItemID='" +
                EscapeSql(FeeItemID) + "' and swl.ScholarshipID='" + EscapeSql(SchshipID) + "'");

            return Convert.ToDouble(new DataUtil().fetchSingleValue(sql)); 
        }
      
        /// <summary>
        /// Runs one query per row. Only a positive waived share is subtracted, so 4000 at 25
        /// percent becomes 3000, and items not in the waiving list keep their amount.
        /// </summary>
        private DataTable UpdateSchshipAmount(DataTable fees,string schshipID)
        { 
            double Amt=0;
            for (int x = 0; x < fees.Rows.Count; x++)
            {
                Amt =getSchshipAmount(double.Parse(fees.Rows[x]["Amount"].ToString()),fees.Rows[x]["FeesItemID"].ToString(),schshipID) ;
                if (Amt > 0)
                {
                    fees.Rows[x]["Amount"] = double.Parse(fees.Rows[x]["Amount"].ToString()) - Amt;
                }
            }
            return fees;

        }


        /// <summary>
        /// Any exception, such as missing settings or a value that does not parse as a boolean,
        /// makes this report false.
        /// </summary>
        public static Boolean isItemized()
        {
            try
            {
                PaymentSettings itmz = PaymentSettings.Get(new GetUser().SchoolID);
                return Convert.ToBoolean(itmz.Itemized.ToString());
            }
            catch 
            {
                
                return false;
            }
        }

        /// <summary>
        /// Defines the four-column shape shared by the payment breakdowns and the receipt reports.
        /// Paid sits beside Amount so part-payments show both figures.
        /// </summary>
        public DataTable getItemisedStructure()
        {
            DataTable FeesTbl = new DataTable("rptItemizedData");
            FeesTbl.Columns.Add("FeesItemID", typeof(string));
            FeesTbl.Columns.Add("ItemName", typeof(string));
            FeesTbl.Columns.Add("Amount", typeof(double));
            FeesTbl.Columns.Add("Paid", typeof(double));
            return FeesTbl;

        }

        /// <summary>
        /// The setter clears the table it currently holds before replacing it. The table is kept
        /// per session; the shared static table is used only when no web session is available.
        /// </summary>
        public static DataTable toItemizedReceipt
        {
            get
            {
                // With no current request or no session, the static fallback table is used
                // instead.
                var session = HttpContext.Current == null ? null : HttpContext.Current.Session;
                if (session == null) return ItemizedData;
                DataTable dt = session[ItemizedDataKey] as DataTable;
                // On first access in a session, an empty table is created and stored so later
                // reads return the same instance.
                if (dt == null)
                {
                    dt = new DataTable("rptItemizedData");
                    session[ItemizedDataKey] = dt;
                }
                return dt;
            }
            set
            {
                var session = HttpContext.Current == null ? null : HttpContext.Current.Session;
                if (session == null) { ItemizedData.Clear(); ItemizedData = value; return; }
                // Clears the old table through the getter before replacing it. Any other reference
                // to that table therefore sees it emptied, and assigning the table already held
                // leaves it empty.
                toItemizedReceipt.Clear();
                session[ItemizedDataKey] = value;
            }
        }

        private const string ItemizedDataKey = "StudentFees.ItemizedData";
        /// <summary>
        /// Created once per application domain and shared by every caller that has no session.
        /// </summary>
        static DataTable ItemizedData = new DataTable("rptItemizedData");
       

        /// <summary>
        /// Rebuilds one receipt's breakdown from the rows saveForRpt stored, matched by school and
        /// receipt number.
        /// </summary>
        public DataTable getItemizedRpt(string ReceiptNo)
        {
            DataTable Feestbl = getItemisedStructure();
            
            ItemizedFeesPaymentsRpt itmPmts = new ItemizedFeesPaymentsRpt();
            itmPmts.SchoolID = new GetUser().SchoolID;
            itmPmts.ReceiptNo= ReceiptNo;

            ItemizedFeesPaymentsRpt[] itmPmtsArr = ItemizedFeesPaymentsRpt.Search(itmPmts);

            for (int x = 0; x < itmPmtsArr.Length; x++)
            {
                Feestbl.Rows.Add(new object[]{itmPmtsArr[x].FeesItemID,
                                              itmPmtsArr[x].ItemDesc,
                                              itmPmtsArr[x].Amount,
                                              itmPmtsArr[x].Paid});
            }


            return Feestbl;
        }
        /// <summary>
        /// Fund counterpart of getItemizedRpt, reading rows stored by saveForFundRpt.
        /// </summary>
        public DataTable getFundItemizedRpt(string ReceiptNo)
        {
            DataTable Feestbl = getItemisedStructure();

            ItemizedFundPaymentsRpt itmPmts = new ItemizedFundPaymentsRpt();
            itmPmts.SchoolID = new GetUser().SchoolID;
            itmPmts.ReceiptNo = ReceiptNo;

            ItemizedFundPaymentsRpt[] itmPmtsArr = ItemizedFundPaymentsRpt.Search(itmPmts);

            for (int x = 0; x < itmPmtsArr.Length; x++)
            {
                Feestbl.Rows.Add(new object[]{itmPmtsArr[x].FeesItemID,
                                              itmPmtsArr[x].ItemDesc,
                                              itmPmtsArr[x].Amount,
                                              itmPmtsArr[x].Paid});
            }


            return Feestbl;
        }

        /// <summary>
        /// Deletes every itemised brought-forward record of the student in the current school, so a
        /// new snapshot can replace them.
        /// </summary>
        private void clearStdItemizedBFWD(string StudentID)
        {
            ItemizedBalanceForward itmz = new ItemizedBalanceForward();
            itmz.SchoolID = new GetUser().SchoolID;
            itmz.StudentID = StudentID;
            ItemizedBalanceForward[] itmzArr = ItemizedBalanceForward.Search(itmz);

            for (int x = 0; x < itmzArr.Length; x++)
            {
                itmzArr[x].Delete();  
            }

        }

        /// <summary>
        /// For each row of the current balance view, takes the outstanding items and stores them as
        /// the student's itemised brought-forward records. getFeesItems runs before the delete, so
        /// existing brought-forward items carry into the new snapshot. IDs get a "BFWD/" prefix, so
        /// "TUI" becomes "BFWD/TUI", and a second run turns that into "BFWD/BFWD/TUI".
        /// </summary>
        public void saveItemizedBalBFWD()
        {

            string sql = "select * from myfinance.CurrentBalance";
            DataUtil utl = new DataUtil();
            DataTable dtCurrBal =utl.fetchData(sql, true);
            // One object is reused for every write, with all its fields overwritten on each pass.
            ItemizedBalanceForward itmz = new ItemizedBalanceForward();
            DataTable Feestbl = new DataTable();
            string prefix = "BFWD/";
            string postfix="(B/FWD)";
            string SchoolID=new GetUser().SchoolID;
            
            for (int x = 0; x < dtCurrBal.Rows.Count; x++)
            {
                Feestbl = getFeesItems(dtCurrBal.Rows[x]["StudentID"].ToString(),
                                 dtCurrBal.Rows[x]["ClassID"].ToString(),
                                  dtCurrBal.Rows[x]["TermID"].ToString());
                clearStdItemizedBFWD(dtCurrBal.Rows[x]["StudentID"].ToString());


                for (int y = 0; y < Feestbl.Rows.Count; y++)
                {
                    itmz.SchoolID = SchoolID;
                    itmz.StudentID = dtCurrBal.Rows[x]["StudentID"].ToString();
                    itmz.FeesItemID = prefix + Feestbl.Rows[y]["FeesItemID"].ToString();
                    itmz.ItemDesc = Feestbl.Rows[y]["ItemName"].ToString() + postfix;
                    itmz.Amount =double.Parse(Feestbl.Rows[y]["Amount"].ToString());
                    // Any exception from Update switches to Insert; nothing else chooses between
                    // the two.
                    try
                    {
                        itmz.Update();
                    }
                    catch 
                    {
                        itmz.Insert();
                    }

                }
            }
        }

        /// <summary>
        /// Items are costed with FTermID, but payments are recorded under TermID. Given items 300,
        /// 500 and 200, a payment of 600 pays 300 in full and puts 300 against the 500. A payment
        /// of 800 covers the first two and lists the 200 with Paid 0. A payment of 1200 covers all
        /// three and leaves 200 as an advance.
        /// </summary>
        public DataTable saveItemized(string FTermID, string TermID, string StudentID, string ClassID, double Amount, string ReceiptNo)
        {
            DataTable Feestbl = getItemisedStructure();            
            DataTable FeesItemTbl = getFeesItems(StudentID, ClassID, FTermID);
           
            
            for(int x=0;x<FeesItemTbl.Rows.Count;x++)
            {
                // An item with a zero or negative amount always counts as covered. A credit of
                // -100 therefore raises the remaining payment by 100.
                if (Amount >= Convert.ToDouble(FeesItemTbl.Rows[x]["Amount"]))
                {
                  Feestbl.Rows.Add(new object[]{FeesItemTbl.Rows[x]["FeesItemID"],
                                                FeesItemTbl.Rows[x]["ItemName"],
                                                FeesItemTbl.Rows[x]["Amount"],
                                                FeesItemTbl.Rows[x]["Amount"]});
                  Amount = Amount - Convert.ToDouble(FeesItemTbl.Rows[x]["Amount"]);
            }
                else
                {
                    Feestbl.Rows.Add(new object[]{FeesItemTbl.Rows[x]["FeesItemID"],
                                                FeesItemTbl.Rows[x]["ItemName"],
                                                FeesItemTbl.Rows[x]["Amount"],
                                                Amount});
                    Amount = 0;
                    break;
                }
            }
            if (Amount > 0)
            {
                 // The advance row has Amount 0 and an ID made of "ADV/PMT" plus the current
                 // millisecond (0 to 999), e.g. "ADV/PMT417".
                 Feestbl.Rows.Add(new object[]{"ADV/PMT"+DateTime.Now.Millisecond,
                                                "Advance Payment",
                                                0,
                                                Amount});
            }

            // These records are what RemovePaidItemised reads, so fully paid items drop out of
            // later getFeesItems results. Part-paid items come back as Amount minus Paid.
            ItemizedFeesPayments itmz = new ItemizedFeesPayments();
            for (int x = 0; x < Feestbl.Rows.Count; x++)
            {
                itmz.SchoolID = new GetUser().SchoolID;
                itmz.StudentID = StudentID;
                itmz.FeesItemID = Feestbl.Rows[x]["FeesItemID"].ToString();
                itmz.TermID = TermID;
                itmz.Amount = double.Parse(Feestbl.Rows[x]["Amount"].ToString());
                itmz.Paid = double.Parse(Feestbl.Rows[x]["Paid"].ToString()); 
                itmz.DatePaid = DateTime.Now;
                itmz.ReceiptNo = ReceiptNo; 
                try
                {
                    itmz.Update();
                }
                catch 
                {
                    itmz.Insert(); 
                }
                
            }
            return Feestbl;
            
        }

        /// <summary>
        /// Fund counterpart of saveItemized, costing items with getFundItems. Its records are read
        /// back by RemPaidFundItemised.
        /// </summary>
        public DataTable saveFundItemized(string FTermID, string TermID, string StudentID, string ClassID, double Amount, string ReceiptNo)
        {
            DataTable Feestbl = getItemisedStructure();
            DataTable FeesItemTbl = getFundItems(FTermID,StudentID);


            for (int x = 0; x < FeesItemTbl.Rows.Count; x++)
            {
                if (Amount >= Convert.ToDouble(FeesItemTbl.Rows[x]["Amount"]))
                {
                    Feestbl.Rows.Add(new object[]{FeesItemTbl.Rows[x]["FeesItemID"],
                                                FeesItemTbl.Rows[x]["ItemName"],
                                                FeesItemTbl.Rows[x]["Amount"],
                                                FeesItemTbl.Rows[x]["Amount"]});
                    Amount = Amount - Convert.ToDouble(FeesItemTbl.Rows[x]["Amount"]);
                }
                else
                {
                    Feestbl.Rows.Add(new object[]{FeesItemTbl.Rows[x]["FeesItemID"],
                                                FeesItemTbl.Rows[x]["ItemName"],
                                                FeesItemTbl.Rows[x]["Amount"],
                                                Amount});
                    Amount = 0;
                    break;
                }
            }
            if (Amount > 0)
            {
                Feestbl.Rows.Add(new object[]{"ADV/PMT"+DateTime.Now.Millisecond,
                                                "Advance Payment",
                                                0,
                                                Amount});
            }
            ItemizedFundPayments itmz = new ItemizedFundPayments();
            for (int x = 0; x < Feestbl.Rows.Count; x++)
            {
                itmz.SchoolID = new GetUser().SchoolID;
                itmz.StudentID = StudentID;
                itmz.FeesItemID = Feestbl.Rows[x]["FeesItemID"].ToString();
                itmz.TermID = TermID;
                itmz.Amount = double.Parse(Feestbl.Rows[x]["Amount"].ToString());
                itmz.Paid = double.Parse(Feestbl.Rows[x]["Paid"].ToString());
                itmz.DatePaid = DateTime.Now;
                itmz.ReceiptNo = ReceiptNo;
                try
                {
                    itmz.Update();
                }
                catch 
                {
                    itmz.Insert();
                }

            }
            
            return Feestbl;

        }


        /// <summary>
        /// Inserts one receipt line per breakdown row with a newly generated ItemID. Insert has no
        /// fallback, so an exception stops the remaining rows.
        /// </summary>
        public void saveForRpt(DataTable Itemized, string StudentID, string TermID, string ReceiptNo, DateTime DatePaid)
        {           
            string SchoolID = new GetUser().SchoolID;
            GenerateID gen = new GenerateID("FPR", "", "ItemizedFeesPaymentsRpt", "ItemID", 4, 15);
            for (int x = 0; x < Itemized.Rows.Count; x++)
            {
                ItemizedFeesPaymentsRpt itmz = new ItemizedFeesPaymentsRpt();
                itmz.ItemID = gen.getID(12,"myfinance");
                itmz.SchoolID = SchoolID;
                itmz.StudentID = StudentID;
                itmz.FeesItemID = Itemized.Rows[x]["FeesItemID"].ToString();
                itmz.ItemDesc = Itemized.Rows[x]["ItemName"].ToString();
                itmz.TermID = TermID;
                itmz.Amount = double.Parse(Itemized.Rows[x]["Amount"].ToString());
                itmz.ReceiptNo = ReceiptNo;
                // The current time of day is added to DatePaid. A date at midnight plus 14:05
                // gives 14:05 that day, but a DatePaid that already has a time is pushed later by
                // the sum.
                itmz.DatePaid = DatePaid.Add(DateTime.Now.TimeOfDay);
                itmz.Paid = double.Parse(Itemized.Rows[x]["Paid"].ToString());
                itmz.Insert();
            }
        }
        /// <summary>
        /// Fund counterpart of saveForRpt. Here Insert is tried first, and any exception falls back
        /// to Update.
        /// </summary>
        public void saveForFundRpt(DataTable Itemized, string StudentID, string TermID, string ReceiptNo, DateTime DatePaid)
        {
            string SchoolID = new GetUser().SchoolID;
            GenerateID gen = new GenerateID("FPR", "", "ItemizedFundPaymentsRpt", "ItemID", 4, 15);
            for (int x = 0; x < Itemized.Rows.Count; x++)
            {
                ItemizedFundPaymentsRpt itmz = new ItemizedFundPaymentsRpt();
                itmz.ItemID = gen.getID(12, "myfinance");
                itmz.SchoolID = SchoolID;
                itmz.StudentID = StudentID;
                itmz.FeesItemID = Itemized.Rows[x]["FeesItemID"].ToString();
                itmz.ItemDesc = Itemized.Rows[x]["ItemName"].ToString();
                itmz.TermID = TermID;
                itmz.Amount = double.Parse(Itemized.Rows[x]["Amount"].ToString());
                itmz.ReceiptNo = ReceiptNo;
                itmz.DatePaid = DatePaid.Add(DateTime.Now.TimeOfDay);
                itmz.Paid = double.Parse(Itemized.Rows[x]["Paid"].ToString());
                try
                {
                    itmz.Insert(); 
                }
                catch 
                {
                    itmz.Update();
                     
                }
            }
        }
    }
}
