/*
 * Each test drives AccesoController end to end through its own Sitio: it posts forms as one
 * browser with a cookie session, then checks the JSON fields or page titles that come back. Each
 * test starts from a new Sitio, so earlier tests do not shape its starting data. Within a test the
 * order of calls matters. Later assertions depend on the session cookie set by an earlier post, or
 * on users the API created or changed earlier in the same test.
 */
using System.IO;
using Xunit;

namespace Residential.Tests
{
    /// <summary>
    /// The jobs of AccesoController against the API stand-in, with its seed users (admin, colono, caseta, residente,
    /// maestro; password: the user name and 123).
    /// </summary>
    public class AccesoTests
    {
        /// <summary>
        /// This is the refusal text for a registered user who logs in before being authorized.
        /// </summary>
        const string NoAutorizado = "El usuario no esta autorizado para entrar";

        /// <summary>
        /// Fills in every field of the first-access form and returns its responseText. The session
        /// must already hold the maestro login, so callers log in as maestro first, by form or by
        /// QR code. The archivos_add value follows the Residente_ naming that
        /// PhotoUploadKeepsImagesOnly checks.
        /// </summary>
        static string PrimerIngreso(Sitio sitio)
        {
            return (string)sitio.Post("/Acceso/Primer_Ingreso", "Nombre", "Ana", "Ap_Paterno", "Lopez", "Ap_Materno", "Diaz",
                "eMail", "ana@correo.example", "Telefono_Fijo", "5550001", "Telefono_Celular", "5550002",
                "Login_Usuario", "ana", "Clave_Usuario", "ana123", "Bit_Renta", "1", "Bit_Datos", "0",
                "archivos_add", "|Residente_1.png")["responseText"];
        }

        /// <summary>
        /// Two rows log in by user name and the third by e-mail address, and each must land on the
        /// home page of its role.
        /// </summary>
        [Theory]
        [InlineData("admin", "admin123", "/Home_AdminGral", "Inicio - Administrador General")]
        [InlineData("colono", "colono123", "/Home_AdminCol", "Inicio - Administrador de Residencia")]
        [InlineData("laura@residencial.example", "residente123", "/Home_Residente", "Inicio - Residente")]
        public void LoginByUserOrMailAndPasswordGoesToTheRoleHome(string usuario, string clave, string inicio, string titulo)
        {
            using (var sitio = new Sitio())
            {
                // A wrong password comes first, proving the refusal text and that a failed attempt
                // does not block the correct one that follows.
                Assert.Equal("El usuario o la clave son incorrectos", sitio.Post("/Acceso/Index", "usuario", usuario, "clave", "otra")["responseText"]);

                var r = sitio.Post("/Acceso/Index", "usuario", usuario, "clave", clave);
                // On success the target page travels in Message with Id 0 rather than as an HTTP
                // redirect, because Post requires a 200 answer with JSON.
                Assert.Equal(inicio, (string)r["Message"]);
                Assert.Equal(0, (int)r["Id"]);
                // Opening the home page proves the cookie set by the login is accepted.
                Assert.Equal(titulo, sitio.Titulo(inicio));
                // Datos_Usuario must see the logged-in user through the same cookie.
                Assert.True((bool)sitio.Post("/Acceso/Datos_Usuario")["Existe"]);
            }
        }

        [Fact]
        public void GuardQrCodeLogsTheUserIn()
        {
            using (var sitio = new Sitio())
            {
                // A code with three parts, or with four parts that do not start with USUARIO, gets
                // the malformed-code text.
                Assert.Equal("El código ingresado es incorrecto", (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "USUARIO|1|caseta")["responseText"]);
                Assert.Equal("El código ingresado es incorrecto", (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "1|caseta|caseta123|x")["responseText"]);
                // A well-formed code with a wrong password gets the same text as a failed form
                // login.
                Assert.Equal("El usuario o la clave son incorrectos", (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "USUARIO|1|caseta|otra")["responseText"]);

                // The third and fourth parts act as user and password, and success opens a session
                // like the form login, which Datos_Usuario confirms.
                Assert.Equal("/Home_Caseta", (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "USUARIO|1|caseta|caseta123")["Message"]);
                Assert.Equal("caseta", (string)sitio.Post("/Acceso/Datos_Usuario")["Usuario"]);
                Assert.Equal("Inicio - Caseta", sitio.Titulo("/Home_Caseta"));
            }
        }

        [Fact]
        public void MasterUserFirstAccessRegistersAResidentWhoWaitsForAuthorization()
        {
            using (var sitio = new Sitio())
            {
                // With no session, the first-access page redirects to the site root.
                Assert.Equal("/", sitio.Redireccion("/Acceso/Primer_Ingreso"));

                // The maestro account is sent to the first-access form instead of a home page.
                Assert.Equal("/Acceso/Primer_Ingreso", (string)sitio.Post("/Acceso/Index", "usuario", "maestro", "clave", "maestro123")["Message"]);
                Assert.Equal("Primer ingreso", sitio.Titulo("/Acceso/Primer_Ingreso"));
                // Registration creates the resident but leaves it unauthorized, so its login right
                // after is refused.
                Assert.Equal("Se crea el usuario, espere a que se autorice.", PrimerIngreso(sitio));

                Assert.Equal(NoAutorizado, (string)sitio.Post("/Acceso/Index", "usuario", "ana", "clave", "ana123")["responseText"]);
                // Once used, the maestro credentials are refused with a message pointing to the
                // newly created user.
                Assert.Equal("El usuario maestro ya realizo su proceso de 1er acceso, favor de usar el usuario y contraseña que generaron.",
                    (string)sitio.Post("/Acceso/Index", "usuario", "maestro", "clave", "maestro123")["responseText"]);
                // A second registration in the same session fails, and the test only requires
                // Message to start with ERROR.
                Assert.StartsWith("ERROR", (string)sitio.Post("/Acceso/Primer_Ingreso", "Login_Usuario", "otro", "Clave_Usuario", "x")["Message"]);
            }
        }

        [Fact]
        public void SubmissionsWithoutASessionAreRefused()
        {
            using (var sitio = new Sitio())
            {
                // Without a login, first access answers IsSuccess false, while the password change
                // sends the browser to /Acceso through Message.
                Assert.False((bool)sitio.Post("/Acceso/Primer_Ingreso", "Nombre", "Ana", "Login_Usuario", "ana", "Clave_Usuario", "ana123")["IsSuccess"]);
                Assert.Equal("/Acceso", (string)sitio.Post("/Acceso/Cambio_Clave", "pCveAnterior", "residente123", "pCveNueva", "nueva456")["Message"]);
            }
        }

        [Fact]
        public void MasterRefusedAtLoginOrByQrCodeGetsNoSession()
        {
            const string YaIngreso = "El usuario maestro ya realizo su proceso de 1er acceso, favor de usar el usuario y contraseña que generaron.";
            using (var sitio = new Sitio())
            {
                // The QR code path for maestro leads to first access just like the form login.
                Assert.Equal("/Acceso/Primer_Ingreso", (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "USUARIO|1|maestro|maestro123")["Message"]);
                Assert.Equal("Se crea el usuario, espere a que se autorice.", PrimerIngreso(sitio));

                // The new browser carries no cookie, so the checks that follow see only what the
                // API now holds about maestro.
                sitio.OtroNavegador();
                Assert.Equal(YaIngreso, (string)sitio.Post("/Acceso/Index", "usuario", "maestro", "clave", "maestro123")["responseText"]);
                // A refused maestro gets no session: after either refusal, first access still
                // redirects to the root.
                Assert.Equal("/", sitio.Redireccion("/Acceso/Primer_Ingreso"));
                Assert.Equal(YaIngreso, (string)sitio.Post("/Acceso/Acceso_Vigilante", "codigo", "USUARIO|1|maestro|maestro123")["responseText"]);
                Assert.Equal("/", sitio.Redireccion("/Acceso/Primer_Ingreso"));
            }
        }

        [Fact]
        public void MailVerificationLinkOfTheNewResident()
        {
            using (var sitio = new Sitio())
            {
                sitio.Post("/Acceso/Index", "usuario", "maestro", "clave", "maestro123");
                PrimerIngreso(sitio);
                // The code exists only after the registration has made the API print the
                // verification mail, so this call must come after PrimerIngreso.
                string codigo = sitio.CodigoCorreo("ana@correo.example");

                // A mailed code redirects to Verificar, while a fresh random GUID redirects to
                // NoVerificar.
                Assert.Equal("/Acceso/Verificar", sitio.Redireccion("/Acceso/VerificarCorreo?Code=" + codigo));
                Assert.Equal("Correo verificado", sitio.Titulo("/Acceso/Verificar"));
                Assert.Equal("/Acceso/NoVerificar", sitio.Redireccion("/Acceso/VerificarCorreo?Code=" + System.Guid.NewGuid()));
                Assert.Equal("Correo no verificado", sitio.Titulo("/Acceso/NoVerificar"));
            }
        }

        [Fact]
        public void PasswordChangeNeedsTheOldPasswordAndTakesEffectAtLogin()
        {
            using (var sitio = new Sitio())
            {
                sitio.Post("/Acceso/Index", "usuario", "residente", "clave", "residente123");
                Assert.Equal("Cambio de clave", sitio.Titulo("/Acceso/Cambio_Clave"));

                Assert.Equal("La clave anterior no es la correcta", (string)sitio.Post("/Acceso/Cambio_Clave", "pCveAnterior", "otra", "pCveNueva", "nueva456")["responseText"]);
                // Success is Id 0 with an empty responseText.
                var r = sitio.Post("/Acceso/Cambio_Clave", "pCveAnterior", "residente123", "pCveNueva", "nueva456");
                Assert.Equal(0, (int)r["Id"]);
                Assert.Equal("", (string)r["responseText"]);

                // The old password stops working at once and the new one logs in, both tried in
                // the same browser.
                Assert.Equal("El usuario o la clave son incorrectos", (string)sitio.Post("/Acceso/Index", "usuario", "residente", "clave", "residente123")["responseText"]);
                Assert.Equal("/Home_Residente", (string)sitio.Post("/Acceso/Index", "usuario", "residente", "clave", "nueva456")["Message"]);
            }
        }

        [Fact]
        public void PhotoUploadKeepsImagesOnly()
        {
            using (var sitio = new Sitio())
            {
                // These eight bytes, posted under a .png name, must be stored byte for byte in
                // WebRoot/Archivos under a generated Residente_ name instead of the client's file
                // name.
                byte[] png = { 0x89, 0x50, 0x4E, 0x47, 0x0D, 0x0A, 0x1A, 0x0A };
                var r = sitio.Subir("/Acceso/FileUpload", "casa.png", png);
                Assert.True((bool)r["success"]);
                string nombre = (string)r["fileName"];
                Assert.Matches("^Residente_[0-9]+\\.png$", nombre);
                Assert.Equal(png, File.ReadAllBytes(Path.Combine(sitio.WebRoot, "Archivos", nombre)));

                // A one-byte .txt file is rejected. Failure reports IsSuccess and Message, while
                // success reports success and fileName.
                r = sitio.Subir("/Acceso/FileUpload", "notas.txt", new byte[] { 65 });
                Assert.False((bool)r["IsSuccess"]);
                Assert.Equal("El archivo no es una imagen", (string)r["Message"]);
            }
        }

        [Fact]
        public void LogoutClosesTheSessionAtTheApi()
        {
            using (var sitio = new Sitio())
            {
                sitio.Post("/Acceso/Index", "usuario", "admin", "clave", "admin123");
                var r = sitio.Post("/Acceso/Salida");
                Assert.True((bool)r["IsSuccess"]);
                Assert.Equal("Salida OK", (string)r["Message"]);

                // A browser that never logged in gets Message /Acceso, but here the call gets the
                // API's inactive-session error, which shows the logout closed the session at the
                // API.
                Assert.Equal("ERROR: La sesion no esta activa", (string)sitio.Post("/Acceso/Cambio_Clave", "pCveAnterior", "admin123", "pCveNueva", "x")["responseText"]);
            }
        }
    }
}
