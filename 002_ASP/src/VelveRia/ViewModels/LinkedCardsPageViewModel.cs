using System.Collections.ObjectModel;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Models;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The partner store cards linked to the supporter.
    /// </summary>
    class LinkedCardsPageViewModel : BaseViewModel
    {
        public ObservableCollection<LinkedCardItem> CardListItems { get; } = new ObservableCollection<LinkedCardItem>();

        public Command RefreshCardListCommand { get; }

        public LinkedCardsPageViewModel()
        {
            RefreshCardListCommand = new Command(async () => await ExecuteRefreshCardListCommand(true));
        }

        public async Task ExecuteRefreshCardListCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                var items = await new LinkedCardItemDataSource().GetItemsAsync(forceRefresh);

                CardListItems.Clear();
                foreach (var item in items)
                    CardListItems.Add(item);
            }
            finally
            {
                IsBusy = false;
            }
        }
    }
}
