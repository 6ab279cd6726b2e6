/*
 * Serves a federated search as an RSS 2.0 feed. For non-empty terms it loads the entities flagged
 * FedSearch once. For each database it then switches AdminData's current connection and runs a
 * LIKE query on each entity's description field. Every matching row becomes an item that links to
 * ItemService by database, entity and key. Null or empty terms yield a feed with no items.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.ServiceModel;
using System.ServiceModel.Syndication;
using System.ServiceModel.Web;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Host.SyndicationService.FederatedSearch
{
    [ServiceContract]
    public interface IExpertisSearchFeed
    {
        /// <summary>OpenSearch query: httpBaseNS + "SyndicationService?q=terms".</summary>
        [OperationContract]
        [WebGet(UriTemplate = "?q={searchTerms}")]
        Rss20FeedFormatter Search(string searchTerms);
    }

    /// <summary>
    /// The federated search feed the host serves at httpBaseNS + "SyndicationService": the records
    /// of the entities marked for it (xEntity.FedSearch) whose description field (CampoDescripcion)
    /// holds the terms, in every database of the system, as an RSS feed. Each item links to the
    /// item service (ExpertisSearchItem), which shows the record.
    /// </summary>
    [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single)]
    public class ExpertisSearchFeed : IExpertisSearchFeed
    {
        /// <summary>
        /// This is the prefix of every link built here and is joined by plain concatenation. It
        /// needs a trailing slash so that "ItemService" and "SyndicationService" land as their own
        /// path segments.
        /// </summary>
        private readonly string baseAddress;

        public ExpertisSearchFeed(string baseAddress)
        {
            this.baseAddress = baseAddress;
        }

        public Rss20FeedFormatter Search(string searchTerms)
        {
            var items = new List<SyndicationItem>();
            if (!string.IsNullOrEmpty(searchTerms))
            {
                List<Entity> entities = AdminData.GetListOf<Entity>(new BooleanFilterItem("FedSearch", true), null, true);
                foreach (DataBase dataBase in AdminData.GetListOf<DataBase>(system: true))
                {
                    // The queries for this database's entities run after this switch and before
                    // the next one.
                    AdminData.SetCurrentConnection(dataBase.IDBasedatos);
                    foreach (Entity entity in entities)
                    {
                        if (string.IsNullOrEmpty(entity.CampoDescripcion))
                            continue;
                        // Only the first primary-key column is read, so an entity with a composite
                        // key links by its first column alone.
                        string keyField = AdminData.GetPrimaryKey(entity.Entidad)[0].ColumnName;
                        // Wrapping the terms in % matches them anywhere in the description. For
                        // example, "pump" matches "Main pump unit".
                        DataTable found = AdminData.GetData(entity.Tabla, new LikeFilterItem(entity.CampoDescripcion, "%" + searchTerms + "%"));
                        foreach (DataRow row in found.Rows)
                        {
                            string key = Convert.ToString(row[keyField]);
                            // Each part is escaped so that spaces or ampersands in a name or key
                            // cannot break the link's query string.
                            var link = new Uri(baseAddress + "ItemService?db=" + Uri.EscapeDataString(dataBase.BaseDatos)
                                               + "&entity=" + Uri.EscapeDataString(entity.Entidad)
                                               + "&id=" + Uri.EscapeDataString(key));
                            var item = new SyndicationItem(Convert.ToString(row[entity.CampoDescripcion]),
                                                           entity.Entidad + " " + key + " (" + dataBase.DescBaseDatos + ")", link);
                            items.Add(item);
                        }
                    }
                }
            }

            // The feed is returned even when nothing matched, with the terms repeated in its
            // description.
            var feed = new SyndicationFeed("Expertis", "Expertis: " + searchTerms, new Uri(baseAddress + "SyndicationService"), items);
            return new Rss20FeedFormatter(feed);
        }
    }
}
