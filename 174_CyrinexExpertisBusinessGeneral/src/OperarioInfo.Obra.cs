using System;
using System.Data;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// What the project labour reads of an operator: his trade (IDOficio, with its description from
    /// the trade master) and his category (IDCategoria), whose default hour type prices his hours.
    /// </summary>
    public partial class OperarioInfo
    {
        public string IDOficio;
        public string IDCategoria;

        private string m_descOficio;

        /// <summary>The description of the operator's trade (tbMaestroOficio); empty without one.</summary>
        public string DescOficio
        {
            get
            {
                if (m_descOficio == null)
                {
                    m_descOficio = string.Empty;
                    if (!string.IsNullOrEmpty(IDOficio))
                    {
                        DataTable dt = new Oficio().SelOnPrimaryKey(IDOficio);
                        if (dt.Rows.Count > 0) m_descOficio = Convert.ToString(dt.Rows[0]["DescOficio"]);
                    }
                }
                return m_descOficio;
            }
        }
    }
}
