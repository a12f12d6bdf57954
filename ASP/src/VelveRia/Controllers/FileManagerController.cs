/*
 * Renders the file manager Index view, with no model or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class FileManagerController : Controller
    {
        // GET: File_Manager
        public ActionResult Index()
        {
            return View();
        }
    }
}
