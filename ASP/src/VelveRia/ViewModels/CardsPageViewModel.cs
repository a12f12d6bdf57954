using VelveRia.Data;
using VelveRia.Models;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The supporter's own VelveRia cards.
    /// </summary>
    public class CardsPageViewModel : CardListViewModel<Card>
    {
        public CardsPageViewModel() : base(() => new CardItemDataSource()) { }
    }
}
