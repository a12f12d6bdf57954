/*
 * Serves the pages for capturing, detailing and querying electronic invoices; each action only
 * returns its view, with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class EntradaController : Controller
    {
        // GET: Factura_Electronica
        public ActionResult FacturaElectronica()
        {
            return View();
        }
        // GET: Detalle_Factura_Electronica
        public ActionResult DetalleFacturaElectronica()
        {
            return View();
        }
        public ActionResult ConsultaFacturaElectronica()
        {
            return View();
        }
    }
}
