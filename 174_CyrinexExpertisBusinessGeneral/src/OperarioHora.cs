using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Hour types an operator books (tbOperarioHora): the weekly time sheets of the projects (044)
    /// show a column of each, before the operator's category's hour types or the default hour.
    /// </summary>
    public class OperarioHora : BusinessHelper
    {
        private const string cnEntidad = "tbOperarioHora";

        public OperarioHora() : base(cnEntidad)
        {
        }
    }
}
