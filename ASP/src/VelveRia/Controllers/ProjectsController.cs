/*
 * Four project pages, ProjectCreate, ProjectGrid, ProjectList and ProjectOverview, each returning
 * the view named after its action with no model.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class ProjectsController : Controller
    {
        public ActionResult ProjectCreate()
        {
            return View();
        }

        public ActionResult ProjectGrid()
        {
            return View();
        }

        public ActionResult ProjectList()
        {
            return View();
        }

        public ActionResult ProjectOverview()
        {
            return View();
        }
    }
}
