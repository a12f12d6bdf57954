using VelveRia.Classes.Utilities;
using Xunit;

namespace Classes.Tests
{
    /// <summary>
    /// The library member page (myLibrary/Circulation/ViewMem.aspx) binds its photo to
    /// Eval("Parameter") of the list GetUser.GetParameter returns.
    /// </summary>
    public class GetUserTests
    {
        [Fact]
        public void GetParameterCarriesTheValueInParameter()
        {
            Assert.Equal("M0001", GetUser.GetParameter("M0001")[0].Parameter);
        }
    }
}
