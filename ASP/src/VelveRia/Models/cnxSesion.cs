namespace velveRia.Models
{
    /// <summary>
    /// Una sesion (conexion) de un usuario en el sistema.
    /// </summary>
    public class cnxSesion
    {
        public int Id_Num_cnxSesion { get; set; }
        public string Equipo { get; set; }
        public bool Bit_Activo { get; set; }
    }
}
