using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.BE.Exceptions;
using Cyrinex.Expertis.Engine.Services;
using Cyrinex.Expertis.Engine.Services.Conditions;

namespace Cyrinex.Expertis.Engine.BE
{
}
