using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Engine.BE
{
}
