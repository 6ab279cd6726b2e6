using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Reading a view through the access profile of an entity. The class is marked as a Visual
    /// Basic module, so Visual Basic callers reach its members through the namespace
    /// (General.FilterConProfiler).
    /// </summary>
    [Microsoft.VisualBasic.CompilerServices.StandardModule]
    public static class FiltroPerfil
    {
        /// <summary>
        /// The rows of a view under a filter, restricted by the profile filter the application's
        /// profile class gives for the entity (e.g. only the employees the user may see). The view is
        /// read as data related to no main record, which is where the engine applies the profile.
        /// Returns null when no table comes back.
        /// </summary>
        public static DataTable FilterConProfiler(string EntityName, string ViewName, Filter f = null)
        {
            RelatedData adData = new RelatedData();
            adData.EntityName = EntityName;
            adData.ViewName = ViewName;
            adData.FilterCriteria = f;
            RetrieveData rd = new RetrieveData();
            rd.RetrieveRelatedInfo.Add(adData);

            DataTable[] loadedData = new DataEngine().RetrieveFormData(DataProviderActions.All, rd, null, null);
            return loadedData.Length > 0 ? loadedData[0] : null;
        }
    }
}
