/*
 * Shows notifications, swapping between the list and an empty-state panel whenever the view model
 * reports a HasItems change, and refreshes the list each time the page appears.
 */
using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using VelveRia.ViewModels;
using System.Threading.Tasks;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class NotificationsPage : ContentPage
    {
        NotificationPageViewModel _viewModel;

        public NotificationsPage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new NotificationPageViewModel();

            _viewModel.PropertyChanged += _viewModel_PropertyChanged;
        }

        void _viewModel_PropertyChanged(System.Object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            // Only HasItems changes matter here; the list and the empty panel are always given
            // opposite visibility.
            if (e.PropertyName == "HasItems")
            {
                lvNotifications.IsVisible = _viewModel.HasItems;
                stkNoItems.IsVisible = !_viewModel.HasItems;
            }
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();

            // Runs on the thread pool without being awaited, so OnAppearing returns before the
            // refresh finishes.
            Task.Run(async () => await _viewModel.ExecuteRefreshNotificationListViewCommand(false));
        }
    }
}
