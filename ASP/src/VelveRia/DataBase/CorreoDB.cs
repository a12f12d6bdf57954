using System;
using System.Collections.Generic;
using System.Data;
using velveRia.Models;
using velveRia.Models.Request;

namespace velveRia.DataBase
{
    /// <summary>
    /// Correo por la API (api/Correo/Correo_pUP): verificacion del correo del usuario, envio de correos y las
    /// sesiones del usuario.
    /// </summary>
    public class CorreoDB
    {
        /// <summary>
        /// Marca como verificado el correo del usuario que recibio el codigo GUID; false si el codigo no existe.
        /// </summary>
        public bool Verificar_Correo_Usuario(string GUID)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = AccesoDB.Entrada("", "", 0, "CorreoDB.Verificar_Correo_Usuario");
            oUsuarioRequest.Cve_Operacion = "VC";
            oUsuarioRequest.Codigo = GUID;

            DataSet dtSet = AccesoDB.Enviar("api/Correo/Correo_pUP", oUsuarioRequest);
            return Convert.ToInt32(dtSet.Tables[0].Rows[0][0]) == 1;
        }

        /// <summary>
        /// Envia el correo del tipo pId_Cnsc_TipoCorreo a peMail con los campos pListaCampos; regresa el aviso de la API.
        /// </summary>
        public string Envia_Correo(Acceso entrada, int pId_Cnsc_TipoCorreo, string peMail, string pListaCampos)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = AccesoDB.Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "CorreoDB.Envia_Correo");
            oUsuarioRequest.Cve_Operacion = "E";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;
            oUsuarioRequest.Id_Cnsc_TipoCorreo = pId_Cnsc_TipoCorreo;
            oUsuarioRequest.eMail = peMail;
            oUsuarioRequest.Lista_Campos = pListaCampos;

            DataSet dtSet = AccesoDB.Enviar("api/Correo/Correo_pUP", oUsuarioRequest);
            return dtSet.Tables[0].Rows[0][0].ToString();
        }

        public List<cnxSesion> Listar(Acceso entrada)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = AccesoDB.Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "CorreoDB.Listar");
            oUsuarioRequest.Cve_Operacion = "L";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;

            DataSet dtSet = AccesoDB.Enviar("api/Correo/Correo_pUP", oUsuarioRequest);

            List<cnxSesion> lista = new List<cnxSesion>();
            foreach (DataRow row in dtSet.Tables[0].Rows)
            {
                lista.Add(new cnxSesion()
                {
                    Id_Num_cnxSesion = Convert.ToInt32(row["Id_Num_cnxSesion"]),
                    Equipo = row["Equipo"].ToString(),
                    Bit_Activo = Convert.ToBoolean(row["Bit_Activo"])
                });
            }
            return lista;
        }
    }
}
