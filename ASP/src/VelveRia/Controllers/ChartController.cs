/*
 * Each of the seven actions renders the chart page view named after it, passing no model, reading
 * no session and doing no other work.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class ChartController : Controller
    {
        // GET: Chart_Apex
        public ActionResult Apex()
        {
            return View();
        }
        // GET: Chart_chartjs
        public ActionResult Chartjs()
        {
            return View();
        }
        // GET: Chart_Echart
        public ActionResult Echart()
        {
            return View();
        }
        // GET: Chart_Flot
        public ActionResult Flot()
        {
            return View();
        }
        // GET: Chart_Knob
        public ActionResult Knob()
        {
            return View();
        }
        // GET: Chart_Sparkline
        public ActionResult Sparkline()
        {
            return View();
        }
        /// <summary>
        /// The ChartTui view is found by the action name, as with the other actions here.
        /// </summary>
        public ActionResult ChartTui()
        {
            return View();
        }
    }
}
