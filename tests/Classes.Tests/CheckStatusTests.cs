using AuthCheck;
using Xunit;

namespace Classes.Tests
{
    /// <summary>
    /// The vendor sign-in of iLogin.aspx: CheckStatus with AppName "velveRia", the typed user name
    /// and password.
    /// </summary>
    public class CheckStatusTests
    {
        private static CheckStatus Login(string user, string pass)
        {
            return new CheckStatus { AppName = "velveRia", User = user, Pass = pass };
        }

        [Fact]
        public void OnlyTheApplicationNameIsAllowedAsUser()
        {
            Assert.True(Login("velveRia", "").isUserAllowed);
            Assert.False(Login("admin", "").isUserAllowed);
        }

        [Fact]
        public void WrongPasswordOrOtherUserIsRefused()
        {
            Assert.False(Login("velveRia", "velveRia").isPassCool);
            Assert.False(Login("admin", "velveRia").isPassCool);
        }
    }
}
