// Stand-in for ASP.NET's QueryExtender and SearchExpression (System.Web.Extensions), which Mono lacks.
// Only what a page's markup uses: TargetControlID (an IQueryableDataSource such as EntityDataSource),
// SearchExpression children with DataFields, SearchType and Parameters (e.g. a ControlParameter).
// Each expression is applied to the data source's query; when a parameter's value changes on a
// postback, the data source's view is marked changed so bound controls select again.
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Web.UI.WebControls.Expressions;

namespace System.Web.UI.WebControls
{
    [PersistChildren(false), ParseChildren(true, "Expressions")]
    public class QueryExtender : Control
    {
        private readonly Collection<DataSourceExpression> expressions = new Collection<DataSourceExpression>();
        private IQueryableDataSource dataSource;

        public string TargetControlID { get; set; }

        [PersistenceMode(PersistenceMode.InnerDefaultProperty)]
        public Collection<DataSourceExpression> Expressions
        {
            get { return expressions; }
        }

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            var target = NamingContainer.FindControl(TargetControlID) ?? Page.FindControl(TargetControlID);
            dataSource = target as IQueryableDataSource;
            if (dataSource == null)
                throw new InvalidOperationException("QueryExtender '" + ID + "': TargetControlID '" + TargetControlID +
                                                    "' is not a data source that takes a query.");
            dataSource.QueryCreated += OnQueryCreated;
            Page.LoadComplete += OnLoadComplete;
        }

        private void OnQueryCreated(object sender, QueryCreatedEventArgs e)
        {
            foreach (var expression in expressions)
                e.Query = expression.GetQueryable(e.Query, Context, this);
        }

        // Parameter values seen on the last request live in view state; a change means a new query.
        private void OnLoadComplete(object sender, EventArgs e)
        {
            var values = string.Join("\n", expressions.Select(x => x.ParameterState(Context, this)));
            if (values == (string)ViewState["ParameterValues"]) return;
            ViewState["ParameterValues"] = values;
            dataSource.RaiseViewChanged();
        }
    }
}

namespace System.Web.UI.WebControls.Expressions
{
    public abstract class DataSourceExpression
    {
        private readonly ParameterCollection parameters = new ParameterCollection();

        [PersistenceMode(PersistenceMode.InnerDefaultProperty)]
        public ParameterCollection Parameters
        {
            get { return parameters; }
        }

        public abstract IQueryable GetQueryable(IQueryable source, HttpContext context, Control owner);

        internal string ParameterState(HttpContext context, Control owner)
        {
            var values = parameters.GetValues(context, owner);
            return string.Join("\t", values.Values.Cast<object>().Select(v => Convert.ToString(v)));
        }
    }

    public enum SearchType
    {
        StartsWith,
        Contains,
        EndsWith
    }

    /// <summary>Keeps the rows where one of DataFields (comma separated) matches the first parameter's text.</summary>
    [PersistChildren(false), ParseChildren(true, "Parameters")]
    public class SearchExpression : DataSourceExpression
    {
        public string DataFields { get; set; }
        public SearchType SearchType { get; set; }

        public override IQueryable GetQueryable(IQueryable source, HttpContext context, Control owner)
        {
            var values = Parameters.GetValues(context, owner);
            var text = values.Count == 0 ? null : Convert.ToString(values[0]);
            if (string.IsNullOrEmpty(text)) return source;

            var row = Expression.Parameter(source.ElementType, "row");
            var match = typeof(string).GetMethod(SearchType.ToString(), new[] { typeof(string) });
            Expression test = null;
            foreach (var field in DataFields.Split(',').Select(f => f.Trim()).Where(f => f.Length > 0))
            {
                Expression call = Expression.Call(Expression.PropertyOrField(row, field), match, Expression.Constant(text));
                test = test == null ? call : Expression.OrElse(test, call);
            }
            if (test == null) return source;
            var where = Expression.Call(typeof(Queryable), "Where", new[] { source.ElementType },
                                        source.Expression, Expression.Quote(Expression.Lambda(test, row)));
            return source.Provider.CreateQuery(where);
        }
    }
}
