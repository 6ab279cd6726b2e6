using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// An operator as the rules read it (tbMaestroOperario row), through
    /// EntityInfoCache&lt;OperarioInfo&gt;: the CRM activity shows the operator's name from it.
    /// </summary>
    [Serializable]
    public partial class OperarioInfo : ClassEntityInfo
    {
        public string IDOperario;
        public string DescOperario;

        public OperarioInfo()
        {
        }

        public OperarioInfo(DataRow data) : base(data)
        {
        }

        /// <summary>Reads the operator PrimaryKey[0]; an unknown operator is an error.</summary>
        public override void Fill(params object[] PrimaryKey)
        {
            DataTable dt = new Operario().SelOnPrimaryKey(PrimaryKey[0]);
            if (dt.Rows.Count > 0)
            {
                this.Fill(dt.Rows[0]);
            }
            else
            {
                ApplicationService.GenerateError("El Operario | no existe.", Global.Quoted(Convert.ToString(PrimaryKey[0])));
            }
        }
    }
}
