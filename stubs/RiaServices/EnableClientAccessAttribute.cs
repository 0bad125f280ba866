// Stand-in for WCF RIA Services' EnableClientAccessAttribute (server side), which can't be had here:
// it marks a domain service that clients may call (015's OrdersDomainService and
// AuthenticationService). RIA's HTTP hosting isn't rebuilt, so here it is only that mark.
namespace System.ServiceModel.DomainServices.Hosting
{
    [AttributeUsage(AttributeTargets.Class, AllowMultiple = false, Inherited = true)]
    public sealed class EnableClientAccessAttribute : Attribute
    {
    }
}
