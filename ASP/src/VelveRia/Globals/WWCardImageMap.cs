namespace VelveRia.Globals
{
    /// <summary>
    /// The card image shown for a linked Drarario card.
    /// </summary>
    public class WWCardImageMap
    {
        public string GetWWCardImageName(string cardNumber)
        {
            return "card_ww.png";
        }
    }
}
