using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// The shell before signing in: the walkthrough (login, sign-up) and Quick Scan.
    /// </summary>
    public partial class LoggedOutShell : Shell
    {
        public LoggedOutShell()
        {
            InitializeComponent();
        }
    }
}
