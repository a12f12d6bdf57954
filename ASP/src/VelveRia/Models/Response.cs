namespace velveRia.Models
{
    /// <summary>
    /// Respuesta JSON de las acciones: Message lleva la ruta a seguir o el error, responseText el aviso al usuario.
    /// </summary>
    public class Response
    {
        public bool IsSuccess { get; set; }
        public string Message { get; set; }
        public int Id { get; set; }
        public string responseText { get; set; }
    }
}
