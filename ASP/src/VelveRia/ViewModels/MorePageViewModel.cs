using System.Threading.Tasks;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// MorePage's binding context. The page's rows are fixed in its XAML, so a refresh has nothing to
    /// load.
    /// </summary>
    public class MorePageViewModel : BaseViewModel
    {
        public Task ExecuteRefreshListViewItemsCommand()
        {
            return Task.CompletedTask;
        }
    }
}
