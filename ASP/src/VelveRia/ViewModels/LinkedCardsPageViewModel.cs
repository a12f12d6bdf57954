using VelveRia.Data;
using VelveRia.Models;

namespace VelveRia.ViewModels
{
    /// <summary>
    /// The partner store cards linked to the supporter.
    /// </summary>
    class LinkedCardsPageViewModel : CardListViewModel<LinkedCardItem>
    {
        public LinkedCardsPageViewModel() : base(() => new LinkedCardItemDataSource()) { }
    }
}
