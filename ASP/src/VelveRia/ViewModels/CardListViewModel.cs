using System;
using System.Collections.ObjectModel;
using System.Threading.Tasks;
using VelveRia.Services;
using Xamarin.Forms;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// A list of cards refreshed from its data source; the data source is made at each refresh, so it
    /// takes the session current at that time.
    /// </summary>
    public class CardListViewModel<T> : BaseViewModel
    {
        readonly Func<IDataStore<T>> source;

        public ObservableCollection<T> CardListItems { get; } = new ObservableCollection<T>();

        public Command RefreshCardListCommand { get; }

        protected CardListViewModel(Func<IDataStore<T>> source)
        {
            this.source = source;
            RefreshCardListCommand = new Command(async () => await ExecuteRefreshCardListCommand(true));
        }

        public async Task ExecuteRefreshCardListCommand(bool forceRefresh)
        {
            IsBusy = true;
            try
            {
                var items = await source().GetItemsAsync(forceRefresh);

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
