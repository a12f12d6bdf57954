/*
 * Holds one beneficiary post for its page: Shell sets id from the query, and a refresh fetches the
 * post for that id from a new BeneficiaryPostDataSource and replaces Post.
 */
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
        /// <summary>
        /// Starts as an empty item, so the bindings have an object to read before the first
        /// refresh.
        /// </summary>
        BeneficiaryPostItem _post = new BeneficiaryPostItem();

        public string id
        {
            get => _id;
            // Shell passes the query value escaped, so it is unescaped before it is stored:
            // "a%20b" becomes "a b".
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
            IsBusy = true;
            try
            {
                Post = await new BeneficiaryPostDataSource().GetItemAsync(id);
            }
            finally
            {
                // Cleared in finally, so the refresh indicator stops even when the fetch throws.
                IsBusy = false;
            }
        }
    }
}
