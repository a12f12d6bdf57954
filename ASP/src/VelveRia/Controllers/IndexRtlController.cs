/*
 * Renders the Index view, with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class IndexRtlController : Controller
    {
        // GET: Index_Rtl
        public ActionResult Index()
        {
            return View();
        }
    }
}
