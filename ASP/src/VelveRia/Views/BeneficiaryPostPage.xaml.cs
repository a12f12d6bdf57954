/*
 * Shows a single beneficiary post through a view model that serves as the page's binding context
 * and is refreshed each time the page appears. Tap handlers read that view model's Post to record
 * a like, open the comments page, open the beneficiary's profile or share a link to the post.
 */
using VelveRia.Data;
using VelveRia.ViewModels;
using System;
using System.Threading.Tasks;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;

namespace VelveRia.Views {
	[XamlCompilation(XamlCompilationOptions.Compile)]
	public partial class BeneficiaryPostPage : ContentPage {

		BeneficiaryPostPageViewModel _viewModel;

		public BeneficiaryPostPage() {
			InitializeComponent();
			BindingContext = _viewModel = new BeneficiaryPostPageViewModel();


		}
		protected override void OnAppearing() {
			base.OnAppearing();
			// The refresh runs on a background thread and is not awaited, so OnAppearing returns
			// before the data arrives.
			Task.Run(async () => {
				await _viewModel.ExecuteRefreshPageCommand();
			});
		}
		async void lblLike_Tapped(object sender, EventArgs e) {
			// The like count and flag change only when Like reports success.
			if (!_viewModel.Post.isLiked) {
				await btnLike.RotateTo(-45, 250);
				// This rotation is not awaited, so the button swings back while the request is
				// sent.
				btnLike.RotateTo(0, 250);
				BeneficiaryPostDataSource b = new BeneficiaryPostDataSource();
				b.Like(_viewModel.Post.beneficiary_post_id).ContinueWith(task => {
					if (task.Result) {
						_viewModel.Post.likes++;
						_viewModel.Post.isLiked = true;
					}
				});
			}
		}
		async void btnBeneficiaryThumbnail_clicked(object sender, EventArgs e) {

			// The id comes from the CommandParameter of the image's first gesture recognizer.
			string beneficiaryId = ((TapGestureRecognizer)((FFImageLoading.Forms.CachedImage)sender).GestureRecognizers[0]).CommandParameter.ToString();
			await Shell.Current.GoToAsync($"BeneficiaryProfilePage?id={beneficiaryId}");
		}
		async void lblComment_Tapped(object sender, EventArgs e) {
			await Shell.Current.GoToAsync($"BeneficiaryPostCommentPage?id={_viewModel.Post.beneficiary_post_id}");
		}
		async void lblShare_Tapped(object sender, EventArgs e) {
			// The shared post is taken from the label's first recognizer rather than from
			// _viewModel.Post.
			BeneficiaryPostItem beneficiaryPostItem = (BeneficiaryPostItem)((TapGestureRecognizer)((Label)sender).GestureRecognizers[0]).CommandParameter;
			string url = $"https://www.sampleportal.example/portal/beneficiary/post/id/{beneficiaryPostItem.beneficiary_post_id}";

			await Share.RequestAsync(new ShareTextRequest {
				Uri = url,
				Title = beneficiaryPostItem.title
			});

		}
	}
}
