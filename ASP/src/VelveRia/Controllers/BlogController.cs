/*
 * Renders the blog Details, Grid and List pages; each action returns the view named after it, with
 * no model, data lookup or session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class BlogController : Controller
    {
        // GET: Blog_Details
        public ActionResult Details()
        {
            return View();
        }

        // GET: Blog_Grid
        public ActionResult Grid()
        {
            return View();
        }

        // GET: Blog_List
        public ActionResult List()
        {
            return View();
        }
    }
}
