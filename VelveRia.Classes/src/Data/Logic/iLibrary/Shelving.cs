/*
 * Answers library circulation and catalogue questions by reading and deleting records through the
 * data classes in VelveRia.Classes.Data.Library. Most methods fill a query object with one to
 * three fields, pass it to that class's Search, and then count the matches, take the first match,
 * or find the highest ID. Keyed lookups use Get. Many methods catch any exception and return a
 * fallback such as false, null, an empty string, 0 or 1, so a caller cannot tell a missing record
 * from any other failure. The class keeps no state, so its methods can be called in any order;
 * maxCheckoutReached and renewalLimitReached build on getCheckouts and getRenewals.
 */
using System;
using VelveRia.Classes.Data.Library;

namespace VelveRia.Classes.Data.Logic.iLibrary
{
    public class Shelving
    {

        public Shelving()
        {

        }

        /// <summary>
        /// Any exception from the barcode lookup is read as "no such copy", so a failing data layer
        /// also gives false.
        /// </summary>
        public bool copyExist(string barcodeNm)
        {
            try
            {
                BiblioCopy retData = BiblioCopy.Get(barcodeNm);
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Returns null when the lookup throws, rather than passing the exception on.
        /// </summary>
        public string getMembrID(string barcodeNm)
        {
            try
            {
                BiblioCopy retData = BiblioCopy.Get(barcodeNm);
                return retData.MemberID;
            }
            catch
            {
                return null;
            }
        }

        public string getBibID(string barcodeNm)
        {
            try
            {
                BiblioCopy retData = BiblioCopy.Get(barcodeNm);
                return retData.BibID;
            }
            catch
            {
                return null;
            }
        }

        /// <summary>
        /// The next copy number for a title is the highest CopyID among its copies plus one, so
        /// copies 1, 2 and 5 give 6. With no copies, reading element 0 throws and the catch returns
        /// 1. The Search call sits outside the try, so its exceptions reach the caller.
        /// </summary>
        public int nextCopyID(string bibID)
        {
            BiblioCopy retData = new BiblioCopy();
            retData.BibID = bibID;
            BiblioCopy[] retDataAll = BiblioCopy.Search(retData);
            try
            {
                int iHigh = (int)retDataAll[0].CopyID, i;
                for (i = 0; i < retDataAll.Length; i++)
                {
                    if (retDataAll[i].CopyID > iHigh)
                        iHigh = (int)retDataAll[i].CopyID;
                }
                return iHigh + 1;
            }
            catch
            {
                return 1;
            }
        }

        /// <summary>
        /// Uses the same highest-plus-one scheme as nextCopyID, but only over holds on one copy of
        /// one title, so hold numbers restart at 1 for each copy.
        /// </summary>
        public int nextHoldID(string bibID, int copyID)
        {
            BiblioHold retData = new BiblioHold();
            retData.BibID = bibID;
            retData.CopyID = copyID;
            BiblioHold[] retDataAll = BiblioHold.Search(retData);
            try
            {
                int iHigh = (int)retDataAll[0].HoldID, i;
                for (i = 0; i < retDataAll.Length; i++)
                {
                    if (retDataAll[i].HoldID > iHigh)
                        iHigh = (int)retDataAll[i].HoldID;
                }
                return iHigh + 1;
            }
            catch
            {
                return 1;
            }
        }

        /// <summary>
        /// Takes the first status flagged as default; if none is flagged, it falls back to the
        /// fixed code "in".
        /// </summary>
        public string getDefaultStatus()
        {
            BiblioStatus retData = new BiblioStatus();
            retData.DefaultFlg = true;
            BiblioStatus[] retDataAll = BiblioStatus.Search(retData);
            if (retDataAll.Length > 0)
                return retDataAll[0].Code;
            else
                return "in";
        }

        /// <summary>
        /// Matches the status by its description text rather than its code, so if that description
        /// changes in the data, the result falls back to "crt".
        /// </summary>
        public string getShelvingStatus()
        {
            BiblioStatus retData = new BiblioStatus();
            retData.Description = "Shelving Cart";
            BiblioStatus[] retDataAll = BiblioStatus.Search(retData);
            if (retDataAll.Length > 0)
                return retDataAll[0].Code;
            else
                return "crt";
        }

        /// <summary>
        /// The fallback "out" is the same literal that getCheckouts and getHoldValid compare
        /// against directly.
        /// </summary>
        public string getCheckoutStatus()
        {
            BiblioStatus retData = new BiblioStatus();
            retData.Description = "Checked Out";
            BiblioStatus[] retDataAll = BiblioStatus.Search(retData);
            if (retDataAll.Length > 0)
                return retDataAll[0].Code;
            else
                return "out";
        }

        /// <summary>
        /// Resolves the type ID from its description; the fallback returns the description text
        /// itself as the ID.
        /// </summary>
        public string getStudentsType()
        {
            MemberTypes retData = new MemberTypes();
            retData.Description = "Students";
            MemberTypes[] retDataAll = MemberTypes.Search(retData);
            if (retDataAll.Length > 0)
                return retDataAll[0].TypeID;
            else
                return "Students";
        }

        /// <summary>
        /// Same lookup as getStudentsType, for the lecturer description.
        /// </summary>
        public string getLecturerType()
        {
            MemberTypes retData = new MemberTypes();
            retData.Description = "Lecturers";
            MemberTypes[] retDataAll = MemberTypes.Search(retData);
            if (retDataAll.Length > 0)
                return retDataAll[0].TypeID;
            else
                return "Lecturers";
        }

        /// <summary>
        /// An empty string here means the lookup threw, not that the copy has a blank status.
        /// </summary>
        public string getCopyStatus(string barcodeNm)
        {
            string retVal = String.Empty;
            try
            {
                BiblioCopy retData = BiblioCopy.Get(barcodeNm);
                retVal = retData.StatusCode;
            }
            catch
            {
                retVal = String.Empty;
            }

            return retVal;
        }

        /// <summary>
        /// A hold is refused only when the copy is out and the requester is its current borrower;
        /// every other case, a failed lookup included, allows it. For example, a copy out to member
        /// A gives false for A and true for any other member.
        /// </summary>
        public bool getHoldValid(string barcodeNm, string memID)
        {
            try
            {
                BiblioCopy retData = BiblioCopy.Get(barcodeNm);
                if (retData.StatusCode == "out")
                {
                    //item is checked out
                    if (retData.MemberID == memID)
                    {
                        //the requester is the current borrower
                        return false;
                    }
                    else
                    {
                        //the requester is not the current borrower
                        return true;
                    }
                }
                else
                {
                    //item is not checked out
                    return true;
                }
            }
            catch
            {
                return true;
            }
        }

        /// <summary>
        /// The member and record lookups sit outside the try, so their exceptions reach the caller.
        /// If the privilege lookup fails, the result is false. The limit counts as reached when
        /// the member's checkout count is ChkLimit or more. For example, a limit of 3 with 3 or 4
        /// copies out gives true.
        /// </summary>
        public bool maxCheckoutReached(string memID, string bibID)
        {
            Members retData = Members.Get(memID);
            Biblio retBib = Biblio.Get(bibID);
            try
            {
                CheckoutPriv retChkPriv = CheckoutPriv.Get(retData.MemberType, retBib.MediaID);
                // getCheckouts counts every copy out to the member, whatever its media, so all of
                // their loans are measured against this one media type's limit.
                if (getCheckouts(memID) >= retChkPriv.ChkLimit)
                {
                    //Checkout limit has been reached
                    return true;
                }
                else
                {
                    //Checkout limit has not been reached
                    return false;
                }
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Unlike maxCheckoutReached, this gives true only when the renewal count equals RenLimit
        /// exactly, so a count of 3 against a limit of 2 gives false. The member and title lookups
        /// sit outside the try, so their exceptions reach the caller; a failed privilege lookup
        /// gives false.
        /// </summary>
        public bool renewalLimitReached(string memID, string bibID)
        {
            Members retData = Members.Get(memID);
            Biblio retBib = Biblio.Get(bibID);
            try
            {
                CheckoutPriv retChkPriv = CheckoutPriv.Get(retData.MemberType, retBib.MediaID);
                if (retChkPriv.RenLimit == getRenewals(memID, bibID))
                {
                    //Renewal limit has been reached
                    return true;
                }
                else
                {
                    //Renewal limit has not been reached
                    return false;
                }
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Finds the member's loans by matching StatusCode against the literal "out", not the code
        /// returned by getCheckoutStatus.
        /// </summary>
        public int getCheckouts(string memID)
        {
            BiblioCopy retData = new BiblioCopy();
            retData.MemberID = memID;
            retData.StatusCode = "out";
            BiblioCopy[] retDataAll = BiblioCopy.Search(retData);
            return retDataAll.Length;
        }

        /// <summary>
        /// Returns the highest RenewalCount in the member's history for the title, across all of
        /// its copies; recorded counts 0 and 2 give 2. With no history, reading element 0 throws
        /// and the result is 0.
        /// </summary>
        public int getRenewals(string memID, string bibID)
        {
            BiblioStatusHist retData = new BiblioStatusHist();
            retData.MemberID = memID;
            retData.BibID = bibID;
            BiblioStatusHist[] retDataAll = BiblioStatusHist.Search(retData);
            try
            {
                int iHigh = (int)retDataAll[0].RenewalCount, i;
                for (i = 0; i < retDataAll.Length; i++)
                {
                    if (retDataAll[i].RenewalCount > iHigh)
                        iHigh = (int)retDataAll[i].RenewalCount;
                }
                return iHigh;
            }
            catch
            {
                return 0;
            }
        }

        /// <summary>
        /// Unlike getRenewals, this narrows the search to one copy and returns the highest count
        /// plus one, the number the next renewal would take; counts 0 and 2 give 3. An empty
        /// history returns 0 before the loop, not 1.
        /// </summary>
        public int getRenewalCount(string memID, string bibID, int? copyID)
        {
            BiblioStatusHist retData = new BiblioStatusHist();
            retData.MemberID = memID;
            retData.BibID = bibID;
            retData.CopyID = copyID;
            BiblioStatusHist[] retDataAll = BiblioStatusHist.Search(retData);
            if (retDataAll.Length == 0)
                return 0;
            try
            {
                int iHigh = (int)retDataAll[0].RenewalCount, i;
                for (i = 0; i < retDataAll.Length; i++)
                {
                    if (retDataAll[i].RenewalCount > iHigh)
                        iHigh = (int)retDataAll[i].RenewalCount;
                }
                return iHigh + 1;
            }
            catch
            {
                return 0;
            }
        }

        /// <summary>
        /// Adds the collection's DaysDue to the current local time, so 14 days due gives the same
        /// clock time two weeks ahead. If the title or collection lookup fails, the due date is the
        /// current time.
        /// </summary>
        public DateTime dueDateBack(string bibID)
        {
            try
            {
                Biblio retBib = Biblio.Get(bibID);
                Collections retCollect = Collections.Get(retBib.CollectID);
                return DateTime.Now.AddDays(Convert.ToDouble(retCollect.DaysDue));
            }
            catch
            {
                return DateTime.Now;
            }
        }

        /// <summary>
        /// Counts all copies of the title, whatever their status.
        /// </summary>
        public int noCopies(string bibID)
        {
            BiblioCopy retData = new BiblioCopy();
            retData.BibID = bibID;
            BiblioCopy[] retDataAll = BiblioCopy.Search(retData);
            return retDataAll.Length;
        }

        /// <summary>
        /// Only BibID is set, so this counts holds on every copy of the title.
        /// </summary>
        public int countHolds(string bibID)
        {
            BiblioHold retData = new BiblioHold();
            retData.BibID = bibID;
            BiblioHold[] retDataAll = BiblioHold.Search(retData);
            return retDataAll.Length;
        }

        /// <summary>
        /// There is no try here, so a failed status lookup throws to the caller.
        /// </summary>
        public string statusDesc(string statusCode)
        {
            BiblioStatus retData = BiblioStatus.Get(statusCode);
            return retData.Description;
        }

        /// <summary>
        /// A failed lookup gives an empty title instead of an exception.
        /// </summary>
        public string getBibTitle(string bibID)
        {
            try
            {
                Biblio retBib = Biblio.Get(bibID);
                return retBib.Title;
            }
            catch
            {
                return String.Empty;
            }
        }

        /// <summary>
        /// Deletes the title's field rows before the title record itself. Any exception, including
        /// one from Get when the title is missing, returns false, and this method does not restore
        /// rows it had already deleted before the failure.
        /// </summary>
        public bool deleteBib(string bibID)
        {
            try
            {
                Biblio retBib = Biblio.Get(bibID);
                BiblioField retData = new BiblioField();
                retData.BibID = bibID;
                BiblioField[] retDataAll = BiblioField.Search(retData);
                for (int i = 0; i < retDataAll.Length; i++)
                {
                    retDataAll[i].Delete();
                }
                retBib.Delete();
                return true;
            }
            catch
            {
                return false;
            }
        }

        /// <summary>
        /// Uses the same highest-plus-one numbering as nextCopyID, for the field rows of one title;
        /// a title with no fields starts at 1.
        /// </summary>
        public int nextFieldID(string bibID)
        {
            BiblioField retData = new BiblioField();
            retData.BibID = bibID;
            BiblioField[] retDataAll = BiblioField.Search(retData);
            try
            {
                int iHigh = (int)retDataAll[0].FieldID, i;
                for (i = 0; i < retDataAll.Length; i++)
                {
                    if (retDataAll[i].FieldID > iHigh)
                        iHigh = (int)retDataAll[i].FieldID;
                }
                return iHigh + 1;
            }
            catch
            {
                return 1;
            }
        }

        /// <summary>
        /// Makes two lookups, the member and then its type; a failure in either returns an empty
        /// string.
        /// </summary>
        public string memberType(string memID)
        {
            try
            {
                Members retMem = Members.Get(memID);

                return MemberTypes.Get(retMem.MemberType).Description;
            }
            catch
            {
                return String.Empty;
            }
        }
    }
}
