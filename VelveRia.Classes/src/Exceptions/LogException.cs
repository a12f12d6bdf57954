/*
 * Records an exception in three places in turn: a LogItems database row, the Windows application
 * event log, and two e-mails. HandleException first reads the current HTTP request for its form,
 * query string and referer. It then builds a full detail text and a shorter e-mail text. The
 * database insert comes first because the EventId it returns becomes the event log entry's id and
 * appears in the error-detail links in both e-mails. Each stage after the request reads is wrapped
 * so that a failure in one stage neither stops the later stages nor leaves the method.
 */
using System;
using System.Diagnostics;
using System.Web;
using VelveRia.Classes;
using VelveRia.Classes.Security;
using VelveRia.Classes.Utilities;
using VelveRia.Classes.Data.School;
using System.Net;
using System.Net.Mail;

namespace velveRia.Classes.Exceptions
{
    /// <summary>
    /// The LogException class defines a single method, HandleException,
    /// which records the details of an exception in the database and the
    /// Windows application Event log and reports it by e-mail.
    /// </summary>
    public class LogException
    {
        /// <summary>
        /// Requires HttpContext.Current, because the request reads and the current-user lookup run
        /// outside any try block; no later step lets an exception escape.
        /// </summary>
        public void HandleException(Exception ex)
        {

            HttpContext context = HttpContext.Current;

            string logDetail = string.Empty;
            string emailDetail = string.Empty;
            // Stays 0 when the database insert fails, so the event log entry and the e-mail links
            // then carry id 0.
            Int32 evtId = 0;

            string referer = string.Empty; 
            
            if (context.Request.ServerVariables["HTTP_REFERER"] != null) {
                referer = context.Request.ServerVariables["HTTP_REFERER"].ToString();
            }
            
            string form_var = (context.Request.Form != null ? context.Request.Form.ToString() : string.Empty);
            string eventTime = DateTime.Now.ToString();
            string querystring = (context.Request.QueryString != null ? context.Request.QueryString.ToString() : string.Empty);
            logDetail = "\nSOURCE: " + ex.Source +
                    "\nLogDateTime: " + eventTime +
                    "\nMESSAGE: " + ex.Message +
                    "\nFORM: " + form_var +
                    "\nQUERYSTRING: " + querystring +
                    "\nTARGETSITE: " + ex.TargetSite +
                    "\nSTACKTRACE: " + ex.StackTrace +
                    "\nREFERER: " + referer +
                    "\nCURRENT USER: " + new GetUser().GetCurrent;
            
            // Carries only source, time, target and referer; it becomes the body of the
            // institution e-mail, while the full logDetail goes to the error address.
            emailDetail = "\nSOURCE: " + ex.Source +
                    "\nLogDateTime: " + eventTime +
                    "\nTARGET: " + ex.TargetSite +
                    "\nREFERER: " + referer;
            
            
            try
            {
                LogItems logOne = new LogItems();
                logOne.Source = ex.Source;
                logOne.LogDateTime = DateTime.Now;
                logOne.Message = ex.Message;
                logOne.Form = form_var;
                logOne.QueryString = querystring;
                // A null TargetSite, StackTrace or EventId throws before the id is read and lands
                // in the catch below, the same as a failed Insert.
                logOne.TargetSite = ex.TargetSite.ToString();
                logOne.StackTrace = ex.StackTrace.ToString();
                logOne.Referer = referer;
                logOne.Insert();
                evtId = logOne.EventId.Value;

            }
            catch (Exception)
            {
               // Uses the fixed id UInt16.MaxValue (65535), the top of the range
               // EventLog.WriteEntry accepts; a failure writing this entry is ignored.
               try { EventLog.WriteEntry(ex.Source, "Database Error From Exception Log!", EventLogEntryType.Error, UInt16.MaxValue); }
               catch (Exception) { }
                
            }

            // Write the log details to the Event Log.
            try { EventLog.WriteEntry(ex.Source, logDetail, EventLogEntryType.Error, evtId);  } 
            catch (Exception) { }
                       
            
            try {                
            
                // Errors whose referer contains "localhost" are not mailed; an empty referer does
                // not match, so those errors are mailed.
                if (!referer.Contains("localhost"))
                {

                    SysEmailTo easto = SysEmailTo.Get("err");
                    SysEmailFrom efrom = SysEmailFrom.Get("velveRia");
                    // The sender record's stored password goes through decryptText before it
                    // becomes the SMTP credential.
                    String decPass = new SysUsers().decryptText(efrom.Password);

                    NetworkCredential basicCredential = new NetworkCredential(efrom.Email, decPass);


                    SmtpClient client = new SmtpClient(efrom.Host);
                    client.EnableSsl = efrom.EnSSL.Value;
                    client.UseDefaultCredentials = false;
                    client.Credentials = basicCredential;

                    
                    MailMessage messageA = new MailMessage();
                    messageA.From = new MailAddress(efrom.Email);
                    messageA.To.Add(new System.Net.Mail.MailAddress(easto.Email));
                    messageA.Subject = "velveRia Error!";

                    MailMessage messageB = new MailMessage();
                    messageB.From = new MailAddress(efrom.Email);
                    messageB.To.Add(new System.Net.Mail.MailAddress(easto.InstEmail));
                    // InstName returns "" on any failure, giving the subject " iCampus Error!".
                    messageB.Subject = InstName() + " iCampus Error!";
                    

                    // The link starts with the referer up to "iCampus/"; without that segment it
                    // starts with the scheme, host and port of this request.
                    int pos = referer.IndexOf("iCampus/");
                    string prefix = pos >= 0 ? referer.Substring(0, pos) : context.Request.Url.GetLeftPart(UriPartial.Authority);
                    string tgt = prefix + "/velveRia/myErrors/ErrDetail.aspx";

                    messageA.Body = logDetail + Environment.NewLine + "View Error: " + tgt + "?EvtId=" + evtId.ToString();
                    messageB.Body = emailDetail + Environment.NewLine + "Detail: " + tgt + "?EvtId=" + evtId.ToString();


                    try
                    {
                        client.Send(messageA);
                        client.Send(messageB);

                    }
                    catch (Exception ec)
                    {

                        Debug.WriteLine(ec.Message);
                        // The rethrow reaches the outer empty catch, so a send failure ends the
                        // method quietly; if messageA fails, messageB is not sent.
                        throw;
                    }
                }
                

            } catch {}
        }

        /// <summary>
        /// Looks up the current user's school and returns its name; any exception during the lookup
        /// yields an empty string.
        /// </summary>
        private string InstName()
        {

            try 
            {
                GetUser gUser = new GetUser();
                School currSchool = School.Get(gUser.SchoolID);
                return currSchool.Name;
            }
            catch { return ""; }
        }
        
        
    }
}
