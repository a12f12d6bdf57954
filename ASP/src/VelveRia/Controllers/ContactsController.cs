/*
 * Serves the contacts grid, list and profile pages; each action returns the view matching its
 * name, with no model and no session check.
 */
using System.Web.Mvc;

namespace velveRia.Controllers
{
    public class ContactsController : Controller
    {
        // GET: Contacts_Grid
        public ActionResult ContactsGrid()
        {
            return View();
        }
        // GET: Contacts_List
        public ActionResult ContactsList()
        {
            return View();
        }
        // GET: Contacts_Profile
        public ActionResult ContactsProfile()
        {
            return View();
        }
    }
}
