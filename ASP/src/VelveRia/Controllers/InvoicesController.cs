/*
 * Serves the invoice Detail and List pages; each action returns its view with no model or session
 * check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class InvoicesController : Controller
    {
        // GET: Invoice_Detail
        public ActionResult Detail()
        {
            return View();
        }
        // GET: Invoice_List
        public ActionResult List()
        {
            return View();
        }
    }
}
