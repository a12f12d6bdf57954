/*
 * Renders the calendar Index view, with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class CalendarController : Controller
    {
        // GET: calendar
        public ActionResult Index()
        {
            return View();
        }
    }
}
