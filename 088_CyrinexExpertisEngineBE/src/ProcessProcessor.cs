using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Runtime.CompilerServices;
using Cyrinex.Expertis.Engine.BE.Alerts;

namespace Cyrinex.Expertis.Engine.BE
{
}
