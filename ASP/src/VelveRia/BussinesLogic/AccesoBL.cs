/*
 * Business-layer entry point for sign-in, master sign-in, password change, user lookup by entry or
 * by session, and sign-out. Each method passes its arguments unchanged to one AccesoDB instance
 * and returns that result as is, with no checks or error handling added here.
 */
using velveRia.DataBase;
using velveRia.Models;
using System.Web;

namespace velveRia.BussinesLogic
{
    public class AccesoBL
    {
        /// <summary>
        /// Created with each AccesoBL and shared by all of its methods.
        /// </summary>
        private AccesoDB accesodb = new AccesoDB();
        public bool Cambio_Clave(Acceso entrada, string pContraseña)
        {
            return accesodb.Cambio_Clave(entrada, pContraseña);
        }

        public Acceso Valida_Acceso(string pUsuario, string pContraseña)
        {
            return accesodb.Valida_Usuario(pUsuario, pContraseña);
        }

        /// <summary>
        /// Takes the same inputs as Valida_Acceso but checks them through the master-user query in
        /// AccesoDB.
        /// </summary>
        public Acceso Valida_Acceso_Maestro(string pUsuario, string pContraseña)
        {
            return accesodb.Valida_Usuario_Maestro(pUsuario, pContraseña);
        }

        public Acceso Datos_Usuario(Acceso pentrada)
        {
            return accesodb.Datos_Usuario(pentrada);
        }

        public Acceso Datos_Usuario_x_Sesion(Models.Request.UsuarioRequest pentrada)
        {
            return accesodb.Datos_Usuario_x_Sesion(pentrada);
        }
        public bool Salida(Acceso entrada)
        {
            return accesodb.Salida(entrada);
        }
    }
}
