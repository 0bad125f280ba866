// Stand-in for the Northwind data service: the requests, read and answered through Microsoft.Data.OData
// (Atom, entity-reference links, $batch), with the entities in the Store (Model.cs).
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.Data.Edm;
using Microsoft.Data.OData;
using Microsoft.Data.OData.Query;
using Microsoft.Data.OData.Query.SemanticAst;
using Key = System.Collections.Generic.List<System.Collections.Generic.KeyValuePair<string, object>>;
using Row = System.Collections.Generic.Dictionary<string, object>;

namespace NorthwindDataService
{
    class ServiceException : Exception
    {
        public readonly int Status;
        public ServiceException(int status, string message) : base(message) { Status = status; }
    }

    class Service
    {
        static readonly IEdmModel Model = NorthwindModel.Model;
        static readonly string[] Operators = { "OR", "AND", "=", "<>", ">", ">=", "<", "<=", "+", "-", "*", "/", "%" };
        readonly Store store;

        public Service(Store store) { this.store = store; }

        /// <summary>
        /// Answers one request (top-level or a batch operation); false when it answered with an error.
        /// root is the service root (taken from the URL when null); ids maps a changeset's Content-IDs to
        /// the locations of the entities their operations made.
        /// </summary>
        public bool Handle(IODataRequestMessage request, IODataResponseMessage response, Uri root, Dictionary<string, string> ids)
        {
            if (root == null)
            {
                var url = request.Url;
                root = new Uri(url.GetLeftPart(UriPartial.Authority) + "/" + (url.Segments.Length > 1 ? url.Segments[1].TrimEnd('/') + "/" : ""));
            }
            try
            {
                Dispatch(request, response, root, ids);
                return true;
            }
            catch (Exception e)
            {
                var status = e is ServiceException ? ((ServiceException)e).Status : e is ODataUnrecognizedPathException ? 404 : e is ODataException ? 400 : 500;
                Console.Error.WriteLine(status == 500 ? e.ToString() : e.Message);
                response.StatusCode = status;
                using (var writer = Writer(response, root))
                    writer.WriteError(new ODataError { ErrorCode = status.ToString(), Message = e.Message }, false);
                return false;
            }
        }

        void Dispatch(IODataRequestMessage request, IODataResponseMessage response, Uri root, Dictionary<string, string> ids)
        {
            var url = Resolve(request.Url, root, ids);
            var path = new ODataUriParser(Model, root).ParsePath(url).ToList();
            var query = Query(url);
            var method = request.Method.ToUpperInvariant();
            if (path[0] is BatchSegment && method == "POST")
            {
                Batch(request, response, root);
                return;
            }
            if (path[0] is OperationSegment && method == "GET")
            {
                // GetOrderDetails(OrderID): the lines of one order.
                var lines = new List<object> { int.Parse(query["OrderID"]) };
                WriteFeed(response, root, "Order_Details", store.Select("Order_Details", "[OrderID] = @p0", lines));
                return;
            }
            if (!(path[0] is EntitySetSegment)) throw new ServiceException(501, "This path is not supported: " + url);
            var set = ((EntitySetSegment)path[0]).EntitySet.Name;
            var key = path.Count > 1 && path[1] is KeySegment ? ((KeySegment)path[1]).Keys.ToList() : null;
            var navSegment = path.Count > 2 ? path[2] : null;
            var nav = navSegment is NavigationPropertySegment ? NorthwindModel.FindNav(set, ((NavigationPropertySegment)navSegment).NavigationProperty.Name)
                : navSegment is NavigationPropertyLinkSegment ? NorthwindModel.FindNav(set, ((NavigationPropertyLinkSegment)navSegment).NavigationProperty.Name) : null;
            var isLink = navSegment is NavigationPropertyLinkSegment;
            var known = nav != null ? 3 : key != null ? 2 : 1;
            // Any segment past a set, a key and a navigation, such as a property name, $count or
            // $value, gets 501 in this stub. WCF Data Services answers those paths.
            if (path.Count > known && !(isLink && path.Count == 4 && path[3] is KeySegment))
                throw new ServiceException(501, "This path is not supported: " + url);

            if (method == "GET")
            {
                string expand;
                var expanded = query.TryGetValue("$expand", out expand) ? expand.Split(',').Select(n => n.Trim()).ToList() : new List<string>();
                var resultSet = nav == null ? set : nav.Target;
                // Each $expand item must name a single navigation of the result set, so a path
                // such as Orders/Order_Details on Customers gets 400 here. WCF Data Services
                // expands such multi-level paths.
                if (expanded.Any(n => !NorthwindModel.Navs.Any(x => x.Source == resultSet && x.Name == n)))
                    throw new ServiceException(400, "$expand names no navigation property of " + resultSet + ": " + expand);
                if (key == null) WriteFeed(response, root, set, Feed(set, query), expanded);
                else if (nav == null) WriteEntry(response, root, set, Find(set, key), expanded);
                else if (isLink) WriteLinks(response, root, nav, Navigate(set, key, nav));
                else if (nav.FkOnSource) WriteEntry(response, root, nav.Target, Navigate(set, key, nav).FirstOrDefault() ?? Missing(), expanded);
                else WriteFeed(response, root, nav.Target, Navigate(set, key, nav), expanded);
            }
            else if (method == "POST" && !isLink && (key == null || (nav != null && !nav.FkOnSource)))
            {
                var links = new List<KeyValuePair<string, Uri>>();
                var target = nav == null ? set : nav.Target;
                var entity = ReadEntry(request, root, target, links);
                if (nav != null) entity[nav.Fk] = key[0].Value;
                var newKey = store.Insert(target, entity);
                foreach (var link in links)
                    SetLink(target, newKey, NorthwindModel.FindNav(target, link.Key), TargetKey(link.Value, root, ids));
                var row = Find(target, newKey);
                response.StatusCode = 201;
                response.SetHeader("Location", EntryUrl(root, target, row).AbsoluteUri);
                WriteEntry(response, root, target, row);
            }
            else if ((method == "MERGE" || method == "PATCH" || method == "PUT") && key != null && nav == null)
            {
                // PUT is handled like MERGE: only the properties in the payload are written and
                // the rest keep their values. In WCF Data Services, PUT resets the properties the
                // payload leaves out.
                if (!store.Update(set, key, ReadEntry(request, root, set, new List<KeyValuePair<string, Uri>>()))) Missing();
                NoContent(response);
            }
            else if ((method == "PUT" || method == "POST") && isLink)
            {
                Uri target;
                using (var reader = new ODataMessageReader(request, ReaderSettings(root), Model))
                    target = reader.ReadEntityReferenceLink().Url;
                SetLink(set, key, nav, TargetKey(target, root, ids));
                NoContent(response);
            }
            else if (method == "DELETE" && key != null && nav == null)
            {
                if (!store.Delete(set, key)) Missing();
                NoContent(response);
            }
            else if (method == "DELETE" && isLink)
            {
                if (nav.FkOnSource) store.Update(set, key, new Row { { nav.Fk, null } });
                else if (path.Count > 3) store.Update(nav.Target, ((KeySegment)path[3]).Keys.ToList(), new Row { { nav.Fk, null } });
                else throw new ServiceException(400, "Name the entity whose link is to go.");
                NoContent(response);
            }
            else throw new ServiceException(405, method + " is not supported on " + url);
        }

        static Row Missing() { throw new ServiceException(404, "Resource not found for the segment."); }

        static void NoContent(IODataResponseMessage response)
        {
            response.StatusCode = 204;
            response.SetHeader("DataServiceVersion", "1.0;");
        }

        Row Find(string set, Key key)
        {
            var values = new List<object>();
            return store.Select(set, Store.Match(key, values), values).FirstOrDefault() ?? Missing();
        }

        /// <summary>A set's entities as $filter and $top select them.</summary>
        List<Row> Feed(string set, Dictionary<string, string> query)
        {
            var values = new List<object>();
            string where = null, filter, top;
            if (query.TryGetValue("$filter", out filter))
            {
                var entitySet = NorthwindModel.Set(set);
                where = Sql(ODataUriParser.ParseFilter(filter, Model, entitySet.ElementType, entitySet).Expression, values);
            }
            // Only $filter and $top shape the feed. This stub ignores $orderby, $skip and $select,
            // which WCF Data Services applies, so rows come in whatever order SQLite returns them.
            return store.Select(set, where, values, query.TryGetValue("$top", out top) ? int.Parse(top) : (int?)null);
        }

        /// <summary>The SQL condition for a $filter expression, its values added as parameters.</summary>
        static string Sql(QueryNode node, List<object> values)
        {
            var binary = node as BinaryOperatorNode;
            if (binary != null)
            {
                var isNull = new[] { binary.Left, binary.Right }.OfType<ConstantNode>().Any(c => c.Value == null);
                if (isNull && binary.OperatorKind == BinaryOperatorKind.Equal)
                    return "(" + Sql(binary.Left is ConstantNode ? binary.Right : binary.Left, values) + " IS NULL)";
                if (isNull && binary.OperatorKind == BinaryOperatorKind.NotEqual)
                    return "(" + Sql(binary.Left is ConstantNode ? binary.Right : binary.Left, values) + " IS NOT NULL)";
                return "(" + Sql(binary.Left, values) + " " + Operators[(int)binary.OperatorKind] + " " + Sql(binary.Right, values) + ")";
            }
            var unary = node as UnaryOperatorNode;
            if (unary != null)
                return "(" + (unary.OperatorKind == UnaryOperatorKind.Not ? "NOT " : "-") + Sql(unary.Operand, values) + ")";
            if (node is ConvertNode)
                return Sql(((ConvertNode)node).Source, values);
            var constant = node as ConstantNode;
            if (constant != null)
            {
                values.Add(constant.Value);
                return "@p" + (values.Count - 1);
            }
            var property = node as SingleValuePropertyAccessNode;
            if (property != null && property.Source is EntityRangeVariableReferenceNode)
                return "[" + property.Property.Name + "]";
            // Customer/CustomerID on an order is the order's own foreign key.
            var navigation = property == null ? null : property.Source as SingleNavigationNode;
            if (navigation != null && navigation.Source is EntityRangeVariableReferenceNode)
            {
                var nav = NorthwindModel.FindNav(navigation.Source.EntitySet.Name, navigation.NavigationProperty.Name);
                if (nav.FkOnSource && nav.Fk == property.Property.Name) return "[" + nav.Fk + "]";
            }
            // Function calls such as substringof or startswith, and any navigation other than an
            // order's own CustomerID, end here with 501. WCF Data Services evaluates them.
            throw new ServiceException(501, "This $filter is not supported: " + node.Kind);
        }

        /// <summary>The entities a navigation property of the entity with this key leads to.</summary>
        List<Row> Navigate(string set, Key key, Nav nav)
        {
            object value = nav.FkOnSource ? Find(set, key)[nav.Fk] : key[0].Value;
            var column = nav.FkOnSource ? NorthwindModel.Set(nav.Target).ElementType.Key().Single().Name : nav.Fk;
            if (value == null) return new List<Row>();
            var values = new List<object> { value };
            return store.Select(nav.Target, "[" + column + "] = @p0", values);
        }

        /// <summary>Links the entity with this key to the target entity through nav (sets the foreign key).</summary>
        void SetLink(string set, Key key, Nav nav, Key target)
        {
            if (nav.FkOnSource) { if (!store.Update(set, key, new Row { { nav.Fk, target[0].Value } })) Missing(); }
            else if (!store.Update(nav.Target, target, new Row { { nav.Fk, key[0].Value } })) Missing();
        }

        /// <summary>The key of the entity a link points at.</summary>
        static Key TargetKey(Uri link, Uri root, Dictionary<string, string> ids)
        {
            var path = new ODataUriParser(Model, root).ParsePath(Resolve(link, root, ids)).ToList();
            if (path.Count != 2 || !(path[1] is KeySegment)) throw new ServiceException(400, "The link does not name an entity: " + link);
            return ((KeySegment)path[1]).Keys.ToList();
        }

        /// <summary>Makes a URL absolute and replaces a leading $ContentID with the location it stands for.</summary>
        static Uri Resolve(Uri url, Uri root, Dictionary<string, string> ids)
        {
            var text = url.IsAbsoluteUri ? url.AbsoluteUri : url.OriginalString;
            if (text.StartsWith(root.AbsoluteUri, StringComparison.OrdinalIgnoreCase)) text = text.Substring(root.AbsoluteUri.Length);
            var reference = Regex.Match(text, @"^\$([^/?$]+)(.*)$");
            string location;
            if (reference.Success && ids != null && ids.TryGetValue(reference.Groups[1].Value, out location))
                return new Uri(location + reference.Groups[2].Value);
            return url.IsAbsoluteUri ? url : new Uri(root, text);
        }

        static Dictionary<string, string> Query(Uri url)
        {
            return url.Query.TrimStart('?').Split(new[] { '&' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(p => p.Split(new[] { '=' }, 2))
                .ToDictionary(p => Uri.UnescapeDataString(p[0]), p => p.Length > 1 ? Uri.UnescapeDataString(p[1].Replace('+', ' ')) : "");
        }

        void Batch(IODataRequestMessage request, IODataResponseMessage response, Uri root)
        {
            response.StatusCode = 202;
            using (var messageReader = new ODataMessageReader(request, ReaderSettings(root), Model))
            using (var messageWriter = Writer(response, root, ODataFormat.Batch))
            {
                var reader = messageReader.CreateODataBatchReader();
                var writer = messageWriter.CreateODataBatchWriter();
                writer.WriteStartBatch();
                Dictionary<string, string> ids = null;
                SQLiteTransaction transaction = null;
                var failed = false;
                while (reader.Read())
                {
                    switch (reader.State)
                    {
                        case ODataBatchReaderState.ChangesetStart:
                            writer.WriteStartChangeset();
                            ids = new Dictionary<string, string>();
                            transaction = store.Begin();
                            failed = false;
                            break;
                        case ODataBatchReaderState.Operation:
                            var operation = reader.CreateOperationRequestMessage();
                            var result = writer.CreateOperationResponseMessage();
                            result.StatusCode = 200;
                            var id = operation.GetHeader("Content-ID");
                            if (id != null) result.SetHeader("Content-ID", id);
                            failed |= !Handle(operation, result, root, ids);
                            if (id != null && ids != null && result.GetHeader("Location") != null) ids[id] = result.GetHeader("Location");
                            break;
                        case ODataBatchReaderState.ChangesetEnd:
                            // A changeset is all or nothing.
                            if (failed) transaction.Rollback(); else transaction.Commit();
                            transaction.Dispose();
                            ids = null;
                            writer.WriteEndChangeset();
                            break;
                    }
                }
                writer.WriteEndBatch();
                writer.Flush();
            }
        }

        static ODataMessageReaderSettings ReaderSettings(Uri root)
        {
            return new ODataMessageReaderSettings { BaseUri = root, MaxProtocolVersion = ODataVersion.V3 };
        }

        static ODataMessageWriter Writer(IODataResponseMessage response, Uri root, ODataFormat format = null)
        {
            var settings = new ODataMessageWriterSettings { BaseUri = root, Version = ODataVersion.V2 };
            settings.SetContentType(format ?? ODataFormat.Atom);
            return new ODataMessageWriter(response, settings, Model);
        }

        /// <summary>The entry's properties and the navigation links the request names.</summary>
        static Row ReadEntry(IODataRequestMessage request, Uri root, string set, List<KeyValuePair<string, Uri>> links)
        {
            var entitySet = NorthwindModel.Set(set);
            using (var messageReader = new ODataMessageReader(request, ReaderSettings(root), Model))
            {
                var reader = messageReader.CreateODataEntryReader(entitySet, entitySet.ElementType);
                ODataEntry entry = null;
                string navigation = null;
                while (reader.Read())
                {
                    if (reader.State == ODataReaderState.NavigationLinkStart) navigation = ((ODataNavigationLink)reader.Item).Name;
                    else if (reader.State == ODataReaderState.EntityReferenceLink)
                        links.Add(new KeyValuePair<string, Uri>(navigation, ((ODataEntityReferenceLink)reader.Item).Url));
                    else if (reader.State == ODataReaderState.EntryEnd) entry = (ODataEntry)reader.Item;
                }
                return entry.Properties.ToDictionary(p => p.Name, p => p.Value);
            }
        }

        static Uri EntryUrl(Uri root, string set, Row row)
        {
            var keys = NorthwindModel.Set(set).ElementType.Key().ToList();
            var literal = keys.Count == 1 ? ODataUriUtils.ConvertToUriLiteral(row[keys[0].Name], ODataVersion.V2)
                : string.Join(",", keys.Select(k => k.Name + "=" + ODataUriUtils.ConvertToUriLiteral(row[k.Name], ODataVersion.V2)));
            return new Uri(root, set + "(" + literal + ")");
        }

        void WriteFeed(IODataResponseMessage response, Uri root, string set, List<Row> rows, List<string> expand = null)
        {
            var entitySet = NorthwindModel.Set(set);
            using (var messageWriter = Writer(response, root))
            {
                var writer = messageWriter.CreateODataFeedWriter(entitySet, entitySet.ElementType);
                writer.WriteStart(new ODataFeed { Id = new Uri(root, set).AbsoluteUri });
                foreach (var row in rows) Write(writer, root, set, row, expand);
                writer.WriteEnd();
            }
        }

        void WriteEntry(IODataResponseMessage response, Uri root, string set, Row row, List<string> expand = null)
        {
            var entitySet = NorthwindModel.Set(set);
            using (var messageWriter = Writer(response, root))
                Write(messageWriter.CreateODataEntryWriter(entitySet, entitySet.ElementType), root, set, row, expand);
        }

        /// <summary>An entry with its navigation links; those named in expand hold the related entries inline.</summary>
        void Write(ODataWriter writer, Uri root, string set, Row row, List<string> expand)
        {
            var url = EntryUrl(root, set, row);
            writer.WriteStart(new ODataEntry
            {
                Id = url.AbsoluteUri, EditLink = url, ReadLink = url,
                TypeName = NorthwindModel.Set(set).ElementType.FullName(),
                Properties = row.Select(p => new ODataProperty { Name = p.Key, Value = p.Value }).ToList()
            });
            foreach (var nav in NorthwindModel.Navs.Where(n => n.Source == set))
            {
                writer.WriteStart(new ODataNavigationLink { Name = nav.Name, IsCollection = !nav.FkOnSource, Url = new Uri(url.AbsoluteUri + "/" + nav.Name) });
                if (expand != null && expand.Contains(nav.Name))
                {
                    var key = NorthwindModel.Set(set).ElementType.Key().Select(k => new KeyValuePair<string, object>(k.Name, row[k.Name])).ToList();
                    var related = Navigate(set, key, nav);
                    if (!nav.FkOnSource) writer.WriteStart(new ODataFeed { Id = url.AbsoluteUri + "/" + nav.Name });
                    foreach (var other in related) Write(writer, root, nav.Target, other, null);
                    if (nav.FkOnSource && related.Count == 0) writer.WriteStart((ODataEntry)null);
                    if (!nav.FkOnSource || related.Count == 0) writer.WriteEnd();
                }
                writer.WriteEnd();
            }
            writer.WriteEnd();
        }

        static void WriteLinks(IODataResponseMessage response, Uri root, Nav nav, List<Row> rows)
        {
            using (var messageWriter = Writer(response, root))
            {
                var links = rows.Select(r => new ODataEntityReferenceLink { Url = EntryUrl(root, nav.Target, r) }).ToList();
                if (!nav.FkOnSource) messageWriter.WriteEntityReferenceLinks(new ODataEntityReferenceLinks { Links = links });
                else if (links.Count > 0) messageWriter.WriteEntityReferenceLink(links[0]);
                else Missing();
            }
        }
    }
}
