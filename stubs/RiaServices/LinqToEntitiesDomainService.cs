// Stand-in for WCF RIA Services' LinqToEntitiesDomainService (server side), which can't be had here:
// the base of a domain service over an Entity Framework context (015's OrdersDomainService). Only
// what the services and their host call: the ObjectContext made for the service, and Dispose. RIA's
// HTTP hosting isn't rebuilt: a program makes the service and calls its operations itself.
namespace System.ServiceModel.DomainServices.EntityFramework
{
    public abstract class LinqToEntitiesDomainService<TContext> : IDisposable
        where TContext : System.Data.Objects.ObjectContext, new()
    {
        private TContext objectContext;

        /// <summary>The context made for this service, on first use.</summary>
        protected TContext ObjectContext
        {
            get { return objectContext ?? (objectContext = new TContext()); }
        }

        /// <summary>Disposes the service's context.</summary>
        public void Dispose()
        {
            if (objectContext != null) objectContext.Dispose();
        }
    }
}
