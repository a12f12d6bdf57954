using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// The signed-in shell: the start page, the walkthrough shown after logging out from MorePage,
    /// and the tabs.
    /// </summary>
    public partial class AppShell : Shell
    {
        public AppShell()
        {
            InitializeComponent();
        }
    }
}
