using System;
using System.Data;
using System.IO;
using System.ServiceModel;
using System.ServiceModel.Web;
using System.Text;
using System.Xml;
using System.Xml.Xsl;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Host.SyndicationService.FederatedSearch
{
    [ServiceContract]
    public interface IExpertisSearchItem
    {
        [OperationContract]
        [WebGet(UriTemplate = "?db={db}&entity={entity}&id={id}")]
        Stream GetItem(string db, string entity, string id);
    }

    /// <summary>
    /// The item service the host serves at httpBaseNS + "ItemService": the preview of one record
    /// that the search feed found. The entity's FedSearchPreviewSql (or else its table) gives the
    /// data, read by the record's key; its FedSearchPreviewXsl, when there is one, turns the data's
    /// XML into the page shown, else the XML itself is returned.
    /// </summary>
    public class ExpertisSearchItem : IExpertisSearchItem
    {
        public Stream GetItem(string db, string entity, string id)
        {
            Entity entityData = AdminData.GetListOf<Entity>(new StringFilterItem("Entidad", entity), null, true)[0];
            AdminData.SetCurrentConnection(db);

            string keyField = AdminData.GetPrimaryKey(entityData.Entidad)[0].ColumnName;
            string from = string.IsNullOrEmpty(entityData.FedSearchPreviewSql) ? entityData.Tabla : "(" + entityData.FedSearchPreviewSql + ") Preview";
            DataTable data = AdminData.GetData(from, new StringFilterItem(keyField, id));
            data.TableName = entityData.Entidad;

            var xml = new StringWriter();
            data.WriteXml(xml);

            string contentType = "text/xml";
            string result = xml.ToString();
            if (!string.IsNullOrEmpty(entityData.FedSearchPreviewXsl))
            {
                var xslt = new XslCompiledTransform();
                xslt.Load(XmlReader.Create(new StringReader(entityData.FedSearchPreviewXsl)));
                var html = new StringWriter();
                xslt.Transform(XmlReader.Create(new StringReader(result)), null, html);
                result = html.ToString();
                contentType = "text/html";
            }

            if (WebOperationContext.Current != null)
                WebOperationContext.Current.OutgoingResponse.ContentType = contentType + "; charset=utf-8";
            return new MemoryStream(Encoding.UTF8.GetBytes(result));
        }
    }
}
