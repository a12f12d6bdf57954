/*
 * Runs a Shell page that shows a timeline list, handles taps on its items and slides a
 * marketing-preferences prompt in from below. The constructor binds a HomePageViewModel and starts
 * loading its news list in the background. Each appearance refreshes the current user and sets the
 * greeting title. While Statics.IsCommsPreferencesPrompted is false, it also checks whether
 * preferences are set, and if not it slides the overlay in after a delay. The Yes and No buttons
 * slide the overlay back out and write "1" or "0" as the marketing value of every channel.
 */
using System;
using System.Threading.Tasks;
using Xamarin.Forms;
using Xamarin.Forms.Xaml;
using VelveRia.ViewModels;
using VelveRia.Models;
using VelveRia.Data;
using VelveRia.Services;
using Xamarin.Essentials;
using FFImageLoading.Forms;

namespace VelveRia.Views
{
    [XamlCompilation(XamlCompilationOptions.Compile)]
    public partial class HomePage : ContentPage
    {
        HomePageViewModel _viewModel;
        /// <summary>
        /// True while the overlay is slid in; OnSizeAllocated reads it after each layout pass to
        /// keep the overlay on screen or push it back off.
        /// </summary>
        bool isExpanded = false;

        public HomePage()
        {
            InitializeComponent();

            BindingContext = _viewModel = new HomePageViewModel();

            // The refresh runs on the thread pool, so the page is built without waiting for it;
            // forceRefresh false leaves it to the view model to reuse what it already holds.
            Task.Run(async () => { await _viewModel.ExecuteRefreshNewsListItemsCommand(forceRefresh: false); });
        }

        protected override void OnAppearing()
        {
            base.OnAppearing();
            // ShowContent runs off the main thread, which is why every UI change inside it goes
            // through the dispatcher.
            Task.Run(async () => { await ShowContent(); });
        }

        async void ListView_ItemTapped(object sender, ItemTappedEventArgs e)
        {
            var homePageItem = ((TimelineItem)e.Item);
            // The featured beneficiaries' strip opens only the beneficiary tapped in it.
            if (homePageItem == null || homePageItem is BeneficiaryStripTimelineItem)return;

            if (homePageItem.IsNewsArticle)
            {
                // The link is escaped so characters such as & or ? in it stay inside the Link
                // query value.
                await Shell.Current.GoToAsync("NewsItemPage?Link=" + Uri.EscapeDataString(homePageItem.link));
            }

            if (homePageItem.IsBeneficiaryPost)
            {
                await Shell.Current.GoToAsync("BeneficiaryPostPage?id=" + Uri.EscapeDataString(homePageItem.beneficiary_post_id));
            }
        }

        async void ProfileToolbarItem_Clicked(object sender, EventArgs e)
        {
            await Shell.Current.GoToAsync("ProfilePage");
        }

        async void NotificationsToolbarItem_Clicked(object sender, EventArgs e)
        {
            await Shell.Current.GoToAsync("NotificationsPage");
        }


        async Task ShowContent()
        {
            await IdentityService.RefreshCurrentUser(false);

            // Page properties may only be set on the main thread, and this task runs on a pool
            // thread.
            Application.Current.Dispatcher.BeginInvokeOnMainThread(() =>
            {
               
                Title = "Hi " + CurrentUser.DisplayName;
            });

            // The flag is set after the check whether or not the overlay was shown, so the prompt
            // is considered at most once while the flag stays true.
            if (Statics.IsCommsPreferencesPrompted == false)
            {
                var hasSetCommsPreferencesRecently = await IdentityService.IsCommsPreferencesSet();
                if (hasSetCommsPreferencesRecently == false)
                {
                    // Waits 2500 ms before sliding the prompt in.
                    await Task.Delay(2500);

                    Application.Current.Dispatcher.BeginInvokeOnMainThread(() =>
                    {
                        lblGreeting.Text = "Hi There, " + CurrentUser.DisplayName;
                        AnimateIn();
                    });
                }

                Statics.IsCommsPreferencesPrompted = true;
            }
        }

        protected override void OnSizeAllocated(double width, double height)
        {
            base.OnSizeAllocated(width, height);

            if (isExpanded)
            {
                slWelcomeOverLay.TranslationY = 0;
            }
            else
            {
                // Moving it down by its own height puts its top edge at its bottom edge, off
                // screen; the value is redone on each size change because Height changes with
                // layout.
                slWelcomeOverLay.TranslationY = slWelcomeOverLay.Height;
            }
        }

        void SettingsToolbarItem_Clicked(object sender, EventArgs e)
        {
            Shell.Current.GoToAsync("SettingsPage");
        }

        #region popup	

        void AnimateIn()
        {
            slWelcomeOverLay.TranslateTo(0, 0, 500, Easing.SinIn);
            // The flag flips at once, while the 500 ms animation, which is not awaited, is still
            // running.
            isExpanded = true;
        }

        void AnimateOut()
        {
            slWelcomeOverLay.TranslateTo(0, slWelcomeOverLay.Height, 500, Easing.SinOut);
            isExpanded = false;
        }

        void btnLater_Clicked(object sender, EventArgs e)
        {
            AnimateOut();
        }

        async void btnNo_Clicked(object sender, EventArgs e)
        {
            AnimateOut();

            var ds = new SupporterDataSource();
            var channels = await ds.GetChannelsAsync();

            // Every channel gets marketing "0", then the whole set is written back in one call.
            foreach (var channel in channels.channels)
            {
                channel.marketing = "0";
            }
            await ds.SetChannelsAsync(channels);
        }

        async void btnYes_Clicked(object sender, EventArgs e)
        {
            AnimateOut();

            var ds = new SupporterDataSource();
            var channels = await ds.GetChannelsAsync();

            foreach (var channel in channels.channels)
            {
                channel.marketing = "1";
            }

            await ds.SetChannelsAsync(channels);
        }

        #endregion

        #region Home page buttons

        async void btnPostBeneficiaryThumbnail_clicked(object sender, EventArgs e)
        {
            var CachedImage = (CachedImage)sender;
            // The beneficiary id comes from the CommandParameter of the first gesture recognizer
            // on the tapped image.
            var tapGesture = (TapGestureRecognizer)CachedImage.GestureRecognizers[0];
            var beneficiary_id = tapGesture.CommandParameter.ToString();

            await Shell.Current.GoToAsync("BeneficiaryProfilePage?id=" + beneficiary_id);
        }

        async void lblLike_Tapped(object sender, EventArgs e)
        {
            var btnLike = (Label)sender;
            var tapGesture = (TapGestureRecognizer)btnLike.GestureRecognizers[0];
            var TimelineItem = (TimelineItem)tapGesture.CommandParameter;

            // Acts only on posts not yet liked: it tilts the label to -45 degrees over 250 ms,
            // then returns it to 0 without waiting.
            if (TimelineItem.isLiked == false)
            {
                await btnLike.RotateTo(-45, 250);
                btnLike.RotateTo(0, 250);

                var BeneficiaryPostDataSource = new BeneficiaryPostDataSource();
                // The like count and isLiked change only once Like reports true.
                BeneficiaryPostDataSource.Like(TimelineItem.beneficiary_post_id).ContinueWith(task => { if (task.Result) { TimelineItem.likes++; TimelineItem.isLiked = true; } });				
            }
        }

        async void lblComment_Tapped(object sender, EventArgs e)
        {
            var label = (Label)sender;
            var tapGesture = (TapGestureRecognizer)label.GestureRecognizers[0];
            var TimelineItem = (TimelineItem)tapGesture.CommandParameter;

            await Shell.Current.GoToAsync($"BeneficiaryPostCommentPage?id={TimelineItem.beneficiary_post_id}");
        }

        async void lblShare_Tapped(object sender, EventArgs e)
        {
            var label = (Label)sender;
            var tapGesture = (TapGestureRecognizer)label.GestureRecognizers[0];
            var TimelineItem = (TimelineItem)tapGesture.CommandParameter;

            // The shared link is a fixed base address plus the post id, and the post title is used
            // as the share title.
            await Share.RequestAsync(new ShareTextRequest { Uri = "https://www.school-portal.example/portal/beneficiary/post/id/" + TimelineItem.beneficiary_post_id, Title = TimelineItem.title }); ;
        }

        #endregion
    }
}
