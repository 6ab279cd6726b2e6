/*
 * Returns the session user's menu by running GetUserMenu with the session's menu ID and language
 * ID; a result that is neither a DataTable nor null throws on the cast.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Business.Help
{
    [Transactional()]
    [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
    public class xMenuProgram : System.ContextBoundObject
    {
        public xMenuProgram() {
        }

        public DataTable GetMenuProgram() {
            return (DataTable)AdminData.Execute("GetUserMenu", true, AdminData.GetSessionInfo().IDMenu, AdminData.GetSessionInfo().LanguageId);
        }
    }
}
