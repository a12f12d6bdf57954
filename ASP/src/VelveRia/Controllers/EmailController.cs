/*
 * Serves the email inbox and read pages and three email template pages; each action returns the
 * view named after it, with no model, no data lookup and no session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class EmailController : Controller
    {
        // GET: Email_Inbox
        public ActionResult EmailInbox()
        {
            return View();
        }
        // GET: Email_Read
        public ActionResult EmailRead()
        {
            return View();
        }
        // GET: Email_Template_Alert
        public ActionResult EmailTemplateAlert()
        {
            return View();
        }
        // GET: Email_Template_Basic
        public ActionResult EmailTemplateBasic()
        {
            return View();
        }
        // GET: Email_Template_billing
        public ActionResult EmailTemplateBilling()
        {
            return View();
        }
    }
}
