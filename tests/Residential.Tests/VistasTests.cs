/*
 * Checks each parameterless view action of the site's controllers by rendering it through a
 * logged-in Sitio and comparing the page title with the ViewBag.Title its .cshtml sets. Actions
 * are found by reflection on the site's assembly, so any new action of that shape needs a view at
 * Views/<Controller>/<Action>.cshtml.
 */
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Web.Mvc;
using Xunit;

namespace Residential.Tests
{
    public class VistasTests
    {
        /// <summary>
        /// Every action that answers a GET with its view (public, no parameters, ActionResult) renders
        /// Views/&lt;Controller&gt;/&lt;Action&gt;.cshtml with its title; the user is logged in, as some need a session.
        /// </summary>
        [Fact]
        public void EveryViewActionAnswersWithItsView()
        {
            var acciones = typeof(velveRia.Controllers.AccesoController).Assembly.GetTypes()
                .Where(t => typeof(Controller).IsAssignableFrom(t))
                .SelectMany(t => t.GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly)
                    .Where(m => m.ReturnType == typeof(ActionResult) && m.GetParameters().Length == 0)
                    .Select(m => t.Name.Substring(0, t.Name.Length - "Controller".Length) + "/" + m.Name))
                .ToList();
            // Pins the number of actions the filter finds, so adding or removing an action means
            // changing this count.
            Assert.Equal(79, acciones.Count);

            string vistas = Path.Combine(Sitio.Web, "Views");
            using (var sitio = new Sitio())
            {
                sitio.Post("/Acceso/Index", "usuario", "admin", "clave", "admin123");
                foreach (string accion in acciones)
                {
                    string vista = File.ReadAllText(Path.Combine(vistas, accion + ".cshtml"));
                    // Empty when the view sets no title in this form, and then the rendered title
                    // must be empty too.
                    string titulo = Regex.Match(vista, "ViewBag.Title = \"(.*)\";").Groups[1].Value;
                    Assert.Equal(titulo, sitio.Titulo("/" + accion));
                }
            }
        }
    }
}
