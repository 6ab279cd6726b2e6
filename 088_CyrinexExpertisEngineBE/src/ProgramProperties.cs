using System;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Opciones con las que el cliente pide el descriptor de un programa.
    /// </summary>
    [Serializable]
    public class ProgramProperties
    {
        /// <summary>Objeto al que van asociadas las acciones que se piden del programa.</summary>
        public AssociateActionTo AsociateAction;
    }
}
