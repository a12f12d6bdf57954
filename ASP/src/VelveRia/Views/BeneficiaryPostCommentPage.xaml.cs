/*
 * Page that builds its view model, binds to it, and starts a refresh of that view model every time
 * the page appears.
 */
using System;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views {
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class BeneficiaryPostCommentPage : ContentPage {
        BeneficiaryPostCommentPageViewModel _viewModel;

        public BeneficiaryPostCommentPage() {
            InitializeComponent();

            // The same instance serves as binding source and field, so OnAppearing refreshes the
            // object the bindings read.
            BindingContext = _viewModel = new BeneficiaryPostCommentPageViewModel();
        }

        protected override void OnAppearing() {
            base.OnAppearing();
            // Runs the refresh on a thread-pool thread without awaiting it, so OnAppearing returns
            // at once.
            Task.Run(async () => await _viewModel.ExecuteRefreshPageCommand());
        }

        private async void AddCommentToolbarItem_Clicked(object sender, EventArgs e) {
        }
    }
}
