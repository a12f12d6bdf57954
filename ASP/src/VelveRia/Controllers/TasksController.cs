/*
 * TaskCreate, TaskKanban and TaskList each return the same-named view with no model or other
 * logic.
 */
using System.Web;
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class TasksController : Controller
    {
        public ActionResult TaskCreate()
        {
            return View();
        }

        public ActionResult TaskKanban()
        {
            return View();
        }

        public ActionResult TaskList()
        {
            return View();
        }
    }
}
