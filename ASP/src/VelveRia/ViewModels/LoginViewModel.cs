namespace VelveRia.ViewModels
{
    /// <summary>
    /// LoginPage's binding context; the page reads and submits its entries itself.
    /// </summary>
    public class LoginViewModel : BaseViewModel
    {
    }
}
