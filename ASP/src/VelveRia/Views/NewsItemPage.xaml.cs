/*
 * Shows a news article in a web view: the page makes its own view model as binding context, and on
 * each appearance turns the view model's link to HTTPS and loads it into wvArticle.
 */
using VelveRia.ViewModels;
using System;
using System.Text.RegularExpressions;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;


namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]

    public partial class NewsItemPage : ContentPage
    {
        NewsItemPageViewModel _viewModel;

        public NewsItemPage()
        {
            InitializeComponent();
            BindingContext = _viewModel = new NewsItemPageViewModel();
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();
            var pattern = @"http://";
            var replacement = @"https://";
            var rgx = new Regex(Regex.Escape(pattern));
            string swapped = _viewModel.Link;
            swapped = rgx.Replace(swapped, Regex.Escape(replacement), 1);
            wvArticle.Source = swapped;
        }
    }
}
