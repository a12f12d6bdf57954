/*
 * Fetches the residence pick list with one request that carries the caller's session and the
 * operation code RES; each returned row becomes a Combo built from the text of its IdCombo and
 * DescCombo columns.
 */
using System.Collections.Generic;
using System.Data;
using velveRia.Models;
using velveRia.Models.Request;

namespace velveRia.DataBase
{
    /// <summary>
    /// Listas de seleccion de la API (api/Combo/Combo_pUP).
    /// </summary>
    public class ComboDB
    {
        public List<Combo> Listar_Residencia(Acceso entrada)
        {
            UsuarioRequest oUsuarioRequest = new UsuarioRequest();
            oUsuarioRequest.oEntrada = AccesoDB.Entrada(entrada.Usuario, entrada.Clave, entrada.Id_Num_cnxSesion, "ComboDB.Listar_Residencia");
            oUsuarioRequest.Cve_Operacion = "RES";
            oUsuarioRequest.Id_Usuario = entrada.Id_Usuario;

            DataSet dtSet = AccesoDB.Enviar("api/Combo/Combo_pUP", oUsuarioRequest);

            List<Combo> lista = new List<Combo>();
            // Rows keep the order the API sent them in; an empty first table gives an empty list,
            // but a reply with no table at all throws.
            foreach (DataRow row in dtSet.Tables[0].Rows)
            {
                lista.Add(new Combo() { IdCombo = row["IdCombo"].ToString(), DescCombo = row["DescCombo"].ToString() });
            }
            return lista;
        }
    }
}
