// Stand-in for WCF RIA Services' AuthenticationBase (server side), which can't be had here: the base
// of 015's AuthenticationService. A sign-in stand-in, not a sign-in service: GetUser and Logout give
// the anonymous user, and Login refuses every user (it gives no user).
namespace System.ServiceModel.DomainServices.Server.ApplicationServices
{
    public abstract class AuthenticationBase<T> where T : UserBase, new()
    {
        /// <summary>The signed-in user: here always the anonymous one.</summary>
        public T GetUser()
        {
            return Anonymous();
        }

        /// <summary>Refuses every user: no one is signed in.</summary>
        public T Login(string userName, string password, bool isPersistent, string customData)
        {
            return null;
        }

        /// <summary>Signs out: the anonymous user.</summary>
        public T Logout()
        {
            return Anonymous();
        }

        private static T Anonymous()
        {
            return new T { Name = string.Empty, Roles = new string[0] };
        }
    }
}
