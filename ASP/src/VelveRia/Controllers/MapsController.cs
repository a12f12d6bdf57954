/*
 * Serves three map pages, MapGoogle, MapLeaflet and MapVector, each returning its same-named view
 * with no model.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class MapsController : Controller
    {
        public ActionResult MapGoogle()
        {
            return View();
        }

        public ActionResult MapLeaflet()
        {
            return View();
        }

        public ActionResult MapVector()
        {
            return View();
        }
    }
}
