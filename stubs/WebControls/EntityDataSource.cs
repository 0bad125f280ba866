// Stand-in for ASP.NET's EntityDataSource (System.Web.Entity), which Mono lacks. Only what a page's
// markup sets: ContextTypeName (the ObjectContext class) and EntitySetName. A select makes the
// context, queries the entity set through it, lets query extenders (QueryCreated) narrow the query,
// and returns the materialized entities.
using System;
using System.Collections;
using System.Data.Metadata.Edm;
using System.Data.Objects;
using System.Linq;
using System.Web.Compilation;

namespace System.Web.UI.WebControls
{
    /// <summary>A data source whose query a QueryExtender can change.</summary>
    public interface IQueryableDataSource : IDataSource
    {
        event EventHandler<QueryCreatedEventArgs> QueryCreated;
        void RaiseViewChanged();
    }

    public class QueryCreatedEventArgs : EventArgs
    {
        public QueryCreatedEventArgs(IQueryable query) { Query = query; }
        public IQueryable Query { get; set; }
    }

    [PersistChildren(false), ParseChildren(true)]
    public class EntityDataSource : DataSourceControl, IQueryableDataSource
    {
        private EntityDataSourceView view;

        public string ContextTypeName { get; set; }
        public string EntitySetName { get; set; }

        public event EventHandler<QueryCreatedEventArgs> QueryCreated;

        public void RaiseViewChanged()
        {
            ((EntityDataSourceView)GetView(string.Empty)).RaiseChanged();
        }

        protected override DataSourceView GetView(string viewName)
        {
            return view ?? (view = new EntityDataSourceView(this));
        }

        protected override ICollection GetViewNames()
        {
            return new[] { "DefaultView" };
        }

        internal IQueryable OnQueryCreated(IQueryable query)
        {
            var handler = QueryCreated;
            if (handler == null) return query;
            var e = new QueryCreatedEventArgs(query);
            handler(this, e);
            return e.Query;
        }
    }

    public class EntityDataSourceView : DataSourceView
    {
        private readonly EntityDataSource owner;

        public EntityDataSourceView(EntityDataSource owner) : base(owner, "DefaultView")
        {
            this.owner = owner;
        }

        internal void RaiseChanged()
        {
            OnDataSourceViewChanged(EventArgs.Empty);
        }

        /// <summary>
        /// This select ignores the arguments it is given: sort expression, start row and maximum
        /// rows are not applied and no total row count is set. The public EntityDataSource view
        /// sorts and pages from these arguments when AutoSort and AutoPage are on, as they are by
        /// default.
        /// </summary>
        protected override IEnumerable ExecuteSelect(DataSourceSelectArguments arguments)
        {
            var contextType = BuildManager.GetType(owner.ContextTypeName, true);
            using (var context = (ObjectContext)Activator.CreateInstance(contextType))
            {
                var query = owner.OnQueryCreated(EntitySet(context, owner.EntitySetName));
                return ((IEnumerable)query).Cast<object>().ToList();
            }
        }

        // ObjectContext.CreateObjectSet(Of T)(setName), with T the CLR class mapped to the set's entity type.
        private static IQueryable EntitySet(ObjectContext context, string setName)
        {
            var workspace = context.MetadataWorkspace;
            workspace.LoadFromAssembly(context.GetType().Assembly);
            var container = workspace.GetEntityContainer(context.DefaultContainerName, DataSpace.CSpace);
            var set = container.GetEntitySetByName(setName, false);
            var objectItems = (ObjectItemCollection)workspace.GetItemCollection(DataSpace.OSpace);
            var clrType = objectItems.GetClrType(workspace.GetObjectSpaceType(set.ElementType));
            var create = typeof(ObjectContext).GetMethod("CreateObjectSet", new[] { typeof(string) });
            return (IQueryable)create.MakeGenericMethod(clrType).Invoke(context, new object[] { set.Name });
        }
    }
}
