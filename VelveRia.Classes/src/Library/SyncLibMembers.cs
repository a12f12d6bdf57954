using System;
using System.Threading;
using VelveRia.Classes.Data.School;
using VelveRia.Classes.Data.Library;
using VelveRia.Classes.Data.Logic.iLibrary;
namespace VelveRia.Classes.Library
{
    public class SyncLibMembers
    {
        string _status;
        public SyncLibMembers(string status)
        {
            _status = status;
        }


        void syncStudentLib()
        {
            Students student = new Students();
            // Passing a new Students object with no fields set asks Search for every student
            // record, so each run walks the whole student list.
            Students[] stds = Students.Search(student);
            for (int i = 0; i < stds.Length; i++)
            {
                Members member = new Members();
                // Member IDs are always stored in upper case, so a member copied before and after
                // a case change in StudentID still maps to one member.
                member.MemberID = stds[i].StudentID.ToUpper();
                member.FirstName = stds[i].FirstName;
                member.LastName = stds[i].Surname;
                member.OtherName = stds[i].OtherName;
                member.MailAddress = stds[i].PostAddress;
                member.MemberType = new Shelving().getStudentsType();
                member.IsApproved = true;
                // An update that throws is taken to mean the member is not there yet, so the
                // record is inserted instead; any other update failure also falls through to
                // Insert. If that insert fails as well, this member is skipped and the copy goes on.
                try
                {
                    member.Update();
                }
                catch
                {
                    try
                    {
                        member.Insert();
                    }
                    catch
                    {
                    }
                }
            }
        }

        public void studentAsync()
        {
            // The copy runs on a new thread, so studentAsync returns at once and an exception
            // thrown inside syncStudentLib is not passed back to the caller.
            ThreadStart starter = new ThreadStart(syncStudentLib);
            Thread process = new Thread(starter);
            process.Priority = ThreadPriority.Normal;
            process.Start();
        }
    }
}
