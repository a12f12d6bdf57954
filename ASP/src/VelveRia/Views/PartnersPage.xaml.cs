/*
 * Lists partner stores by name. Each appearing loads with an empty name, and the search button
 * loads with the search bar text.
 */
using System.Threading.Tasks;
using VelveRia.Data;
using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// The partner stores, searched by name; all of them (first page) before a search.
    /// </summary>
    public partial class PartnersPage : ContentPage
    {
        public PartnersPage()
        {
            InitializeComponent();
        }

        protected override async void OnAppearing()
        {
            base.OnAppearing();
            await Search(string.Empty);
        }

        async void sbPartner_SearchButtonPressed(object sender, System.EventArgs e)
        {
            // Null text becomes empty, giving the same query as on appearing.
            await Search(sbPartner.Text ?? string.Empty);
        }

        async Task Search(string name)
        {
            // Only page 0 with up to 20 results is asked for, and the result replaces ItemsSource
            // whole.
            lvPartners.ItemsSource = await new PartnerDataSource().SearchAsync(new JSONPartnerSearchParameters { name = name, page = 0, count = 20 });
        }
    }
}
