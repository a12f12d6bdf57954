/*
 * Four table pages, TableBasic, TableDatatable, TableEditable and TableResponsive, each returning
 * the view named after its action with no model or data.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class TablesController : Controller
    {
        public ActionResult TableBasic()
        {
            return View();
        }

        public ActionResult TableDatatable()
        {
            return View();
        }

        public ActionResult TableEditable()
        {
            return View();
        }

        public ActionResult TableResponsive()
        {
            return View();
        }
    }
}
