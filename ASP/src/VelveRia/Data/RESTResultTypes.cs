namespace VelveRia.Data
{
    //
    // Aggregate the result of a REST action.
    //
    public enum RESTResultTypes
    {
        /// <summary>
        /// None is zero, so a result that was never set differs from OK.
        /// </summary>
        None = 0,
        NoConnection,
        OK,
        Refused,
        InvalidToken,
        Error,
        InternalServerError,
        ErrorShowMessage,
        BadCredentials,
    }
}
