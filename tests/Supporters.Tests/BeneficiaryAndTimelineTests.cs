/*
 * End-to-end xUnit tests that drive the app's beneficiary, timeline, notification and comment
 * pages on a headless Xamarin.Forms platform, while seeding and checking server data through the
 * SupportersApi fixture. Each test creates a new supporter with api.NewSupporter, signs in through
 * the AppTest base, and moves between pages with GoTo or taps. Because pages load asynchronously,
 * a test waits on view-model properties with WaitFor before it asserts. Several results are
 * checked twice, once in the UI and once in what api.Get returns. The static BeneficiaryDataSource
 * cache and Statics.HasConnection are process-wide, so tests that depend on them clear or restore
 * them.
 */
using System.Collections.Specialized;
using System.Linq;
using System.Threading.Tasks;
using VelveRia.Services;
using VelveRia.ViewModels;
using VelveRia.Views;
using Xamarin.CommunityToolkit.Effects;
using Xamarin.Forms;
using Xunit;
using static Xamarin.Forms.Platform.Headless.HeadlessPlatform;

namespace Supporters.Tests
{
    public class BeneficiaryAndTimelineTests : AppTest
    {
        /// <summary>
        /// Hands the shared SupportersApi fixture to AppTest. The tests reach it as api.
        /// </summary>
        public BeneficiaryAndTimelineTests(SupportersApi api) : base(api)
        {
        }

        [Fact]
        public async Task SupportABeneficiary()
        {
            var s = await api.NewSupporter();
            await SignedIn(s);
            await GoTo("//BeneficiariesPage");
            var page = WaitForPage<BeneficiariesPage>();
            var beneficiaries = (BeneficiaryPageViewModel)page.BindingContext;
            // WaitFor takes a condition and a description of what is awaited. The featured
            // beneficiary is set only once loading has finished, so both parts of the condition
            // are needed.
            WaitFor(() => !beneficiaries.IsBusy && beneficiaries.FeaturedBeneficiary != null, "the featured beneficiary");
            // A brand-new supporter supports nobody yet, so the later checks can attribute any
            // support to this test's tap.
            Assert.Empty(beneficiaries.SupportedBeneficiaries);
            var featured = beneficiaries.FeaturedBeneficiary;

            // Tapping the featured banner opens the featured beneficiary's profile. The name check
            // below confirms it is the same beneficiary.
            Tap(Find<Element>(page, "imgFeaturedBeneficiaryBanner"));
            var profilePage = WaitForPage<BeneficiaryProfilePage>();
            var profile = (BeneficiaryProfilePageViewModel)profilePage.BindingContext;
            WaitFor(() => profile.IsReady, "the beneficiary's profile");
            Assert.Equal(featured.Name, profile.BeneficiaryProfile.Name);
            Assert.False(profile.BeneficiaryProfile.IsSupporting);

            Tap(Find<Button>(profilePage, "btnSupport"));
            WaitFor(() => profile.BeneficiaryProfile.IsSupporting, "the support");
            var held = await api.Get(s, "supporters/beneficiary");
            // The supporter had no beneficiaries before, so the single support must be the first
            // entry of the server's beneficiaries array.
            Assert.Equal(featured.BeneficiaryID, held.GetProperty("beneficiaries")[0].GetProperty("beneficiary_id").GetString());

            await GoTo("..");
            // Going back must make the new support appear in the list without a manual refresh.
            WaitFor(() => beneficiaries.SupportedBeneficiaries.Any(b => b.BeneficiaryID == featured.BeneficiaryID), "the supported beneficiary");
        }

        /// <summary>
        /// Opens a profile by route, with the beneficiary id as a query parameter. It returns the
        /// page, which callers use to find buttons, and its view model, which they use to check
        /// state, only after the model reports IsReady.
        /// </summary>
        async Task<(BeneficiaryProfilePage, BeneficiaryProfilePageViewModel)> OpenProfile(string id)
        {
            await GoTo("BeneficiaryProfilePage?id=" + id);
            var page = WaitForPage<BeneficiaryProfilePage>();
            var profile = (BeneficiaryProfilePageViewModel)page.BindingContext;
            WaitFor(() => profile.IsReady, "the beneficiary's profile");
            return (page, profile);
        }

        [Fact]
        public async Task ASupporterSupportsOneToThreeBeneficiaries()
        {
            var s = await api.NewSupporter();
            // The supporter gets beneficiary 101 through the API before signing in, so 101 is the
            // only one when the app loads.
            await api.Post(s, "supporters/beneficiary/add", new { beneficiary_id = "101" });
            await SignedIn(s);

            var (page, profile) = await OpenProfile("101");
            Tap(Find<Button>(page, "btnStopSupporting"));
            // The button is enabled again once the refused request has finished, so the message
            // check below cannot run too early.
            WaitFor(() => Find<Button>(page, "btnStopSupporting").IsEnabled, "the refusal");
            Assert.Contains(": You must support at least 1 beneficiary. If you want to change your only beneficiary, first support your new one before you stop supporting this one.", Shown());
            Assert.True(profile.BeneficiaryProfile.IsSupporting);

            await api.Post(s, "supporters/beneficiary/add", new { beneficiary_id = "102" });
            await api.Post(s, "supporters/beneficiary/add", new { beneficiary_id = "103" });
            // The supporter now holds 101, 102 and 103, which is the limit of 3. The cache is
            // cleared so the app reloads the list instead of keeping the single beneficiary it saw
            // earlier.
            VelveRia.Data.BeneficiaryDataSource.InvalidateCache();
            (page, profile) = await OpenProfile("104");
            Tap(Find<Button>(page, "btnSupport"));
            WaitFor(() => Find<Button>(page, "btnSupport").IsEnabled, "the refusal");
            Assert.Contains(": You can only support up to 3 beneficiaries. You will need to stop supporting another beneficiary before supporting this one.", Shown());
            Assert.False(profile.BeneficiaryProfile.IsSupporting);
        }

        [Fact]
        public async Task SearchForABeneficiary()
        {
            await SignedIn(await api.NewSupporter());
            await GoTo("BeneficiarySearchPage");
            var page = WaitForPage<BeneficiarySearchPage>();
            var search = (BeneficiarySearchPageViewModel)page.BindingContext;
            // More than one distinct BeneficiaryType shows that the unfiltered first page has
            // loaded, not an already filtered one.
            WaitFor(() => !search.IsBusy && search.BeneficiarySearchListViewItems.Select(b => b.BeneficiaryType).Distinct().Count() > 1, "the first page of all beneficiaries");

            Tap(Find<Label>(page, "MYPLANET"));
            // The Count > 0 part is needed because All is true on an empty list, so an empty
            // result would otherwise pass as "all MyPlanet".
            WaitFor(() => !search.IsBusy && search.BeneficiarySearchListViewItems.All(b => b.BeneficiaryType == "MyPlanet") && search.BeneficiarySearchListViewItems.Count > 0, "the MyPlanet tab");

            // Finds the rendered row label whose text equals the first item's name, so the tap
            // goes through the list's own UI.
            var row = Elements(Find<ListView>(page, "BeneficiarySearchListView")).OfType<Label>().First(l => l.Text == search.BeneficiarySearchListViewItems[0].Name);
            Tap(row);
            var profile = (BeneficiaryProfilePageViewModel)WaitForPage<BeneficiaryProfilePage>().BindingContext;
            WaitFor(() => profile.IsReady, "the beneficiary's profile");
            Assert.Equal("MyPlanet", profile.BeneficiaryProfile.BeneficiaryType);
        }

        [Fact]
        public async Task TheTimelineWithLikesAndComments()
        {
            var s = await api.NewSupporter("Ann");
            await api.Post(s, "supporters/beneficiary/add", new { beneficiary_id = "101" });
            var home = await SignedIn(s);
            var timeline = (HomePageViewModel)home.BindingContext;
            var list = Find<ListView>(home, "NewsListView");
            // The timeline is kept from an earlier session of this process: the user pulls to refresh.
            WaitFor(() => !timeline.IsBusy, "the timeline");
            list.BeginRefresh();
            WaitFor(() => timeline.NewsListItems.Any(i => i.beneficiary_post_id == "201"), "the beneficiary's post");
            var post = timeline.NewsListItems.First(i => i.beneficiary_post_id == "201");
            Assert.Contains(timeline.NewsListItems, i => i.IsNewsArticle);
            // The like count is captured first because earlier runs may already have liked the
            // post. For example, 4 likes before the tap must become 5 after it.
            int likes = post.likes;

            // Matching the BindingContext as well as the glyph picks this post's like control,
            // since every row shows the same glyph.
            Tap(Elements(list).OfType<Label>().First(l => l.Text == "\uf164" && l.BindingContext == post));
            WaitFor(() => post.isLiked && post.likes == likes + 1, "the like");
            var held = await api.Get(s, "beneficiary-post/profile/id/201");
            Assert.True(held.GetProperty("is_liked").GetBoolean());
            // The server must agree with the UI on both the liked flag and the new count.
            Assert.Equal(likes + 1, held.GetProperty("likes").GetInt32());

            // The same two-part lookup finds this post's comment control, which opens its comments
            // page.
            Tap(Elements(list).OfType<Label>().First(l => l.Text == "\uf075" && l.BindingContext == post));
            var commentsPage = WaitForPage<BeneficiaryPostCommentPage>();
            var comments = (BeneficiaryPostCommentPageViewModel)commentsPage.BindingContext;
            WaitFor(() => comments.Title == "Our new library is open", "the post's comments");
            Elements(commentsPage).OfType<Editor>().Single().Text = "Well done, Hillcrest!";
            // The send control is a label driven by a TouchEffect command, so the test runs that
            // command directly with a null parameter.
            TouchEffect.GetCommand(Elements(commentsPage).OfType<Label>().Single(l => l.Text == "\uf1d8")).Execute(null);
            // The new comment must show under the supporter's shortened display name.
            WaitFor(() => comments.Comments.Any(c => c.comment == "Well done, Hillcrest!" && c.supporter == "Ann L."), "the comment");
            // The entry text is cleared after a successful send.
            Assert.Equal(string.Empty, comments.Comment);

            await GoTo("..");
            TapItem(list, post);
            var postPage = (BeneficiaryPostPageViewModel)WaitForPage<BeneficiaryPostPage>().BindingContext;
            WaitFor(() => postPage.Post.title == "Our new library is open" && postPage.Post.isLiked, "the post");
            // held was read after the like but before the comment, so the post page must show
            // exactly one more comment. For example, 7 on the server earlier means 8 now.
            Assert.Equal(1, postPage.Post.comments - held.GetProperty("comments").GetInt32());
        }

        [Fact]
        public async Task TheTimelineShowsTheFeaturedBeneficiaries()
        {
            var home = await SignedIn(await api.NewSupporter());
            var timeline = (HomePageViewModel)home.BindingContext;
            var list = Find<ListView>(home, "NewsListView");
            // The suggestions are kept from an earlier session of this process: the user pulls to refresh.
            WaitFor(() => !timeline.IsBusy, "the timeline");
            list.BeginRefresh();
            WaitFor(() => !timeline.IsBusy && timeline.NewsListItems.OfType<BeneficiaryStripTimelineItem>().Any(), "the featured beneficiaries");
            var strip = timeline.NewsListItems.OfType<BeneficiaryStripTimelineItem>().Single();
            // The strip is a single timeline item and lists exactly these three beneficiaries, in
            // this order.
            Assert.Equal(new[] { "101", "103", "105" }, strip.Beneficiaries.Select(b => b.BeneficiaryID));

            TapItem(list, strip);
            // Tapping one name inside the strip opens that beneficiary's profile.
            Tap(Elements(list).OfType<Label>().First(l => l.Text == "Riverside Children's Home"));
            var profile = (BeneficiaryProfilePageViewModel)WaitForPage<BeneficiaryProfilePage>().BindingContext;
            WaitFor(() => profile.IsReady, "the beneficiary's profile");
            Assert.Equal("Riverside Children's Home", profile.BeneficiaryProfile.Name);
        }

        [Fact]
        public async Task TheBeneficiariesTabLoadsOncePerVisit()
        {
            var s = await api.NewSupporter();
            await api.Post(s, "supporters/beneficiary/add", new { beneficiary_id = "102" });
            await SignedIn(s);
            // The suggestions are kept from an earlier session of this process: the first visit reloads them.
            VelveRia.Data.BeneficiaryDataSource.InvalidateCache();
            await GoTo("//BeneficiariesPage");
            var beneficiaries = (BeneficiaryPageViewModel)WaitForPage<BeneficiariesPage>().BindingContext;
            WaitFor(() => !beneficiaries.IsBusy && beneficiaries.SuggestedBeneficiaries.Count > 0, "the beneficiaries");
            await GoTo("//HomePage");
            int loads = 0;
            // A Reset on SuggestedBeneficiaries marks one reload. The handler is attached after
            // the first visit, so only loads from the return visit are counted.
            beneficiaries.SuggestedBeneficiaries.CollectionChanged += (o, e) => loads += e.Action == NotifyCollectionChangedAction.Reset ? 1 : 0;

            await GoTo("//BeneficiariesPage");
            WaitFor(() => loads > 0 && !beneficiaries.IsBusy, "the beneficiaries");
            // The headless platform's own WaitFor, with a limit of 2, returns false if a second
            // reload never happens. That proves the revisit loads once.
            Assert.False(Xamarin.Forms.Platform.Headless.HeadlessPlatform.WaitFor(() => loads > 1, 2), "a second load");
            Assert.Equal(new[] { "102" }, beneficiaries.SupportedBeneficiaries.Select(b => b.BeneficiaryID));
            // The supported beneficiary 102 is absent from the suggestions, and the remaining ones
            // appear in this order.
            Assert.Equal(new[] { "101", "103", "105", "104", "106" }, beneficiaries.SuggestedBeneficiaries.Select(b => b.BeneficiaryID));
        }

        [Fact]
        public async Task Notifications()
        {
            var s = await api.NewSupporter("Ann");
            var home = await SignedIn(s);
            // The third toolbar item on the home page opens the notifications page.
            Tap(home.ToolbarItems[2]);
            var page = WaitForPage<NotificationsPage>();
            // The welcome notification includes the supporter's name and card number, read from
            // the page's described text.
            WaitFor(() => Describe(page).Contains($"Welcome to VelveRia, Ann! Your card number is {s.CardNumber}."), "the welcome notification");
            Assert.True(Find<ListView>(page, "lvNotifications").IsVisible);
            // With one notification, the list is shown and the empty-state layout is hidden.
            Assert.False(Find<StackLayout>(page, "stkNoItems").IsVisible);
        }

        [Fact]
        public async Task TheCommentsStopRefreshingWhenTheyCannotLoad()
        {
            await SignedIn(await api.NewSupporter());
            // HasConnection is static. It is turned off so the comments cannot load, and the
            // finally block restores it for later tests.
            VelveRia.Statics.HasConnection = false;
            try
            {
                await GoTo("BeneficiaryPostCommentPage?id=201");
                var page = WaitForPage<BeneficiaryPostCommentPage>();
                var comments = (BeneficiaryPostCommentPageViewModel)page.BindingContext;
                // The page must still end its refresh indicator when loading fails, while its Post
                // is set.
                WaitFor(() => comments.Post != null && !Find<ListView>(page, "lvComments").IsRefreshing, "the refresh to end");
            }
            finally
            {
                VelveRia.Statics.HasConnection = true;
            }
        }
    }
}
