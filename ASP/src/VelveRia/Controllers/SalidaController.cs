/*
 * OrdenSalida and ConsultaOrdenSalida both return their same-named views without a model or any
 * processing.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class SalidaController : Controller
    {
        // GET: Salida
        public ActionResult OrdenSalida()
        {
            return View();
        }

        // GET: Salida

        public ActionResult ConsultaOrdenSalida()
        {
            return View();
        }
    }
}
