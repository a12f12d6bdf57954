/*
 * Recoger and Entregar each return their same-named view with no model.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class OperativoController : Controller
    {
        public ActionResult Recoger()
        {
            return View();
        }

        // GET: Operativo
        public ActionResult Entregar()
        {
            return View();
        }
    }
}
