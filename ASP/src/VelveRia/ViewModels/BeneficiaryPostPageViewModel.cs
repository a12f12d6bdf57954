using System.Threading.Tasks;
using VelveRia.Data;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// One beneficiary post, from the "id" query parameter.
    /// </summary>
    [QueryProperty(nameof(id), nameof(id))]
    public class BeneficiaryPostPageViewModel : BaseViewModel
    {
        string _id;
        bool isLoading;
        BeneficiaryPostItem _post = new BeneficiaryPostItem();

        public string id
        {
            get => _id;
            set => SetProperty(ref _id, System.Uri.UnescapeDataString(value));
        }

        public BeneficiaryPostItem Post
        {
            get => _post;
            set => SetProperty(ref _post, value);
        }

        public Command RefreshPageCommand { get; }

        public BeneficiaryPostPageViewModel()
        {
            RefreshPageCommand = new Command(async () => await ExecuteRefreshPageCommand());
        }

        public async Task ExecuteRefreshPageCommand()
        {
            // Setting IsBusy makes the page's RefreshView run RefreshPageCommand: the load already
            // running is the one it asks for.
            if (isLoading)
                return;
            isLoading = true;
            IsBusy = true;
            try
            {
                Post = await new BeneficiaryPostDataSource().GetItemAsync(id);
            }
            finally
            {
                IsBusy = false;
                isLoading = false;
            }
        }
    }
}
