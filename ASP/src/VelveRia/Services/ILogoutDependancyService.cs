namespace VelveRia.Services
{
    /// <summary>
    /// Declares one operation that implementations use to log out and close.
    /// </summary>
    public interface ILogoutDependancyService
    {
        void LogoutAndClose();
    }
}
