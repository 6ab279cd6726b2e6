using System.Data;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Comunes
    {
        /// <summary>
        /// The data databases the session's user may enter (IDBaseDatos, DescBaseDatos, ...), the
        /// companies a consolidation visits one by one.
        /// </summary>
        public DataTable GetUserDataBase()
        {
            return AdminData.GetUserDataBases();
        }
    }
}
