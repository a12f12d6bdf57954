using System.Collections.ObjectModel;
using System.Threading.Tasks;
using VelveRia.Data;
using VelveRia.Models;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The supporter's own VelveRia cards.
    /// </summary>
    public class CardsPageViewModel : BaseViewModel
    {
        public ObservableCollection<Card> CardListItems { get; } = new ObservableCollection<Card>();

        public Command RefreshCardListCommand { get; }

        public CardsPageViewModel()
        {
            RefreshCardListCommand = new Command(async () => await ExecuteRefreshCardListCommand(true));
        }

        public async Task ExecuteRefreshCardListCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                var items = await new CardItemDataSource().GetItemsAsync(forceRefresh);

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
