namespace velveRia.Models.Request
{
    /// <summary>
    /// Datos de entrada que acompanan cada llamada a la API: quien llama, desde donde y con que sesion.
    /// </summary>
    public class EntradaRequest
    {
        public int Id_Ambiente { get; set; }
        public int Aplicacion { get; set; }
        public int Sesion { get; set; }
        public string Usuario { get; set; }
        public string Clave { get; set; }
        public string Equipo { get; set; }
        public string Pantalla { get; set; }
    }
}
