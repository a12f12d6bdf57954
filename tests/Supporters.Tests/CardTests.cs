/*
 * Tests for the card screens: listing, adding, removing and linking cards, plus the Quick Scan
 * default card, whose settings live in Xamarin.Essentials Preferences. OpenCards signs in, opens
 * the cards page and unwraps the content view held in TestCardsPageViewModel.ViewContent. Tests
 * answer the app's prompts by queuing text in PromptAnswers before tapping the button that asks.
 * Results are checked in the view model's CardListItems, in the text shown on pages, and in
 * Preferences keys.
 */
using System.Linq;
using System.Threading.Tasks;
using VelveRia;
using VelveRia.Models;
using VelveRia.ViewModels;
using VelveRia.Views;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xunit;
using static Xamarin.Forms.Platform.Headless.HeadlessPlatform;

namespace Supporters.Tests
{
    public class CardTests : AppTest
    {
        public CardTests(SupportersApi api) : base(api)
        {
        }

        /// <summary>
        /// The cards page shows a content view through its view model's ViewContent, and that
        /// view's own BindingContext is the CardsPageViewModel. The helper waits until the single
        /// card of a new supporter is listed.
        /// </summary>
        async Task<(VelveRiaCardsContentView, CardsPageViewModel)> OpenCards(Supporter s)
        {
            await SignedIn(s);
            await GoTo("//ManageCardsPage");
            var view = (VelveRiaCardsContentView)((TestCardsPageViewModel)WaitForPage<ManageCardsPage>().BindingContext).ViewContent;
            var cards = (CardsPageViewModel)view.BindingContext;
            WaitFor(() => !cards.IsBusy && cards.CardListItems.Count == 1, "the card list");
            return (view, cards);
        }

        [Fact]
        public async Task CardsWithBarcodes()
        {
            var s = await api.NewSupporter();
            var (view, cards) = await OpenCards(s);
            Assert.Equal(s.CardNumber, cards.CardListItems[0].CardNumber);
            Assert.Equal("Active", cards.CardListItems[0].CardStatus);

            // The answer is queued before the tap because the button prompts for a number. It is
            // typed with spaces, and the stored card number has none.
            PromptAnswers.Enqueue("5900 0123 4567 8903");
            Tap(Find<Button>(view, "Add a velveria card"));
            WaitFor(() => !cards.IsBusy && cards.CardListItems.Count == 2, "the added card");

            TapItem(Find<ListView>(view, "CardListView"), cards.CardListItems.Single(c => c.CardNumber == "5900012345678903"));
            var card = WaitForPage<CardPage>();
            // Code set C: start (205), 59 00 01 23 45 67 89 03, check symbol 1533 % 103 = 91, stop (206).
            Assert.Equal("\u00CD[ !7Mcy#{\u00CE", Elements(card).OfType<BarcodeLabel>().Single().Text);
            // The card page shows the number in groups of four.
            Assert.Contains("5900 0123 4567 8903", Describe(card));

            Tap(Find<Button>(card, "Remove this card"));
            WaitForPage<ManageCardsPage>();
            WaitFor(() => !cards.IsBusy && cards.CardListItems.Count == 1, "the card list without the removed card");
            // After removal, only the supporter's original card is left.
            Assert.Equal(s.CardNumber, cards.CardListItems[0].CardNumber);
        }

        [Fact]
        public async Task ANumberThatIsNotACardIsAskedForAgain()
        {
            var s = await api.NewSupporter();
            var (view, cards) = await OpenCards(s);

            PromptAnswers.Enqueue("6007851234567890");
            Tap(Find<Button>(view, "Add a velveria card"));
            // A number that is not accepted brings up the prompt again: the shown text holds the
            // error followed by the prompt title.
            WaitFor(() => Shown().Contains(": That is not a valid VelveRia card number.\r\n\r\nCard Number"), "the second prompt");
            Assert.Single(cards.CardListItems);
        }

        [Fact]
        public async Task AStoreCardIsLinkedPendingTheStore()
        {
            var s = await api.NewSupporter();
            await OpenCards(s);
            var page = (ManageCardsPage)CurrentPage;
            // Tapping the tab label replaces ViewContent with the linked-cards view, so the view
            // is read after the tap.
            Tap(Find<Label>(page, "LINKED CARDS"));
            var view = (LinkedCardsContentView)((TestCardsPageViewModel)page.BindingContext).ViewContent;

            PromptAnswers.Enqueue("6007 8512-3456 7890");
            Tap(Find<Button>(view, "Link a Drarario card"));
            WaitFor(() => Shown().Any(a => a.StartsWith(": A request to link your card has been sent to Drarario.")), "the request to link");
            // The spaces and hyphen are stripped, leaving 6007851234567890, and the linked card is
            // listed as Pending.
            WaitFor(() => Describe(view).Contains("6007851234567890") && Describe(view).Contains("Pending"), "the linked card");
        }

        [Fact]
        public async Task QuickScanShowsTheDefaultCardBeforeLogin()
        {
            var s = await api.NewSupporter();
            var (view, cards) = await OpenCards(s);
            TapItem(Find<ListView>(view, "CardListView"), cards.CardListItems[0]);
            var card = WaitForPage<CardPage>();
            Tap(Find<Switch>(card, "swDefaultCard"));
            Assert.Contains(Shown(), a => a.Contains("Would you like to enable Quick Scan?"));
            // Turning on the default-card switch offers Quick Scan, and the Quick Scan preference
            // is on afterwards.
            Assert.True(Preferences.Get("IsCardPeekEnabled", false));
            await GoTo("..");
            // Opening the default card again keeps it the default.
            TapItem(Find<ListView>(view, "CardListView"), cards.CardListItems[0]);
            WaitFor(() => Find<Switch>(WaitForPage<CardPage>(), "swDefaultCard").IsToggled, "the default card's switch");
            // DefaultCard holds the number of the card chosen as default.
            Assert.Contains(s.CardNumber, Preferences.Get("DefaultCard", string.Empty));
            await GoTo("..");

            // StartApp restarts the app. With Quick Scan on and a default card set, it opens
            // CardPeekPage before any login.
            StartApp();
            var peek = WaitForPage<CardPeekPage>();
            Assert.StartsWith("\u00CD", Elements(peek).OfType<BarcodeLabel>().Single().Text);
            // The card number is split into four groups of four, e.g. 5900012345678903 becomes
            // "5900 0123 4567 8903". This assumes a 16-digit number.
            Assert.Contains(string.Join(" ", Enumerable.Range(0, 4).Select(i => s.CardNumber.Substring(i * 4, 4))), Describe(peek));

            Tap(Find<Button>(peek, "btnSignIn"));
            WaitForPage<HomePage>();
        }

        [Fact]
        public async Task RemovingTheDefaultCardLeavesNoDefault()
        {
            var s = await api.NewSupporter();
            var (view, cards) = await OpenCards(s);
            // "590001" plus ten digits taken from index 8 of the tick count gives a 16-digit
            // number that differs from run to run.
            string number = "590001" + System.DateTime.Now.Ticks.ToString().Substring(8, 10);
            PromptAnswers.Enqueue(number);
            Tap(Find<Button>(view, "Add a velveria card"));
            WaitFor(() => !cards.IsBusy && cards.CardListItems.Count == 2, "the added card");
            TapItem(Find<ListView>(view, "CardListView"), cards.CardListItems.Single(c => c.CardNumber == number));
            var card = WaitForPage<CardPage>();
            Tap(Find<Switch>(card, "swDefaultCard"));
            Tap(Find<Button>(card, "Remove this card"));
            WaitForPage<ManageCardsPage>();
            WaitFor(() => !cards.IsBusy && cards.CardListItems.Count == 1, "the card list without the removed card");
            // Removing the card that was the default leaves DefaultCard empty.
            Assert.Equal(string.Empty, Preferences.Get("DefaultCard", string.Empty));
        }

        [Fact]
        public async Task QuickScanNeedsADefaultCard()
        {
            await SignedIn(await api.NewSupporter());
            await GoTo("SettingsPage");
            Tap(Find<Label>(WaitForPage<SettingsPage>(), "Quick Scan Settings"));
            var settings = WaitForPage<CardPeekSettingsPage>();

            Tap(Find<CheckBox>(settings, "chkCardPeek"));
            Assert.Contains(": Please first set your default card before enabling this feature.", Shown());
            Assert.False(Find<CheckBox>(settings, "chkCardPeek").IsChecked);
            // Without a default card, the check box is unchecked again and the preference stays
            // off.
            Assert.False(Preferences.Get("IsCardPeekEnabled", false));
        }
    }
}
