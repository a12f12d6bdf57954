/*
 * A plain data class with no logic: the body of a resident operation, holding the caller context,
 * the operation key, and the residence, resident and user fields.
 */
namespace velveRia.Models.Request
{
    /// <summary>
    /// Cuerpo de api/Residente/Residente_pUP; Cve_Operacion dice que hacer.
    /// </summary>
    public class ResidenteRequest
    {
        /// <summary>
        /// The caller context stays nested as one EntradaRequest object rather than being flattened
        /// into this body.
        /// </summary>
        public EntradaRequest oEntrada { get; set; }
        public int Id_Usuario { get; set; }
        public string Cve_Operacion { get; set; }
        public string Desc_Residencia { get; set; }
        public string Codigo_Residencia { get; set; }
        public int Id_Residencia { get; set; }
        public int Id_Residente { get; set; }
        public string Login_Usuario { get; set; }
        public string Clave_Usuario { get; set; }
        public string Nombre { get; set; }
        public string Ap_Paterno { get; set; }
        public string Ap_Materno { get; set; }
        public string eMail { get; set; }
        public string Telefono_Fijo { get; set; }
        public string Telefono_Celular { get; set; }
        public string Archivos_IMG { get; set; }
        /// <summary>
        /// Int flags, as in Residente's Bit_Renta and Bit_Datos; Residente's string _add and _mod
        /// form fields are not part of this body.
        /// </summary>
        public int Bit_Renta { get; set; }
        public int Bit_Datos { get; set; }
    }
}
