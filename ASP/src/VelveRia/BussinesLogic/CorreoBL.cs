/*
 * Thin business layer over CorreoDB for confirming a user's email by GUID, sending an email of a
 * given type with a field list, and listing cnxSesion records. Calls pass straight through.
 */
using System;
using System.Collections.Generic;
using System.Web;
using velveRia.DataBase;
using velveRia.Models;

namespace velveRia.BussinesLogic
{
    public class CorreoBL
    {
        private velveRia.DataBase.CorreoDB correodb = new velveRia.DataBase.CorreoDB();

        public bool Verificar_Correo_Usuario(string GUID)
        {
            return correodb.Verificar_Correo_Usuario(GUID);
        }

        public string Envia_Correo(Acceso entrada, int pId_Cnsc_TipoCorreo, string peMail, string pListaCampos)
        {
            return correodb.Envia_Correo(entrada, pId_Cnsc_TipoCorreo, peMail, pListaCampos);
        }

        public List<cnxSesion> Listar(Acceso pentrada)
        {
            // Any failure is rethrown as a plain Exception with the same message, so the original
            // exception type is not kept.
            try
            {
                return correodb.Listar(pentrada);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }


    }
}
