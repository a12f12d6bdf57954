/*
 * Loads the page's XAML, then makes a new view model its binding context, so bindings resolve
 * against that instance.
 */
using VelveRia.ViewModels;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views
{
	[XamlCompilation(XamlCompilationOptions.Compile)]
	public partial class AboutPage : ContentPage
	{
        AboutPageViewModel _viewModel;
        public AboutPage()
		{
			InitializeComponent();

			BindingContext = _viewModel = new AboutPageViewModel();
		}
	}
}
