namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// The numeric values are explicit, so they may be stored and must not be renumbered.
    /// </summary>
    public enum TaskChangeType
    {
        /// <summary>
        /// Deshabilita la tarea hija modificadora.
        /// </summary>
        Disable = 0,
        /// <summary>
        /// Inserta la tarea hija modificadora antes de la tarea hija base, y antes de las existentes.
        /// </summary>
        InsertFirst = 1,
        /// <summary>
        /// Inserta la tarea hija modificadora antes de la tarea hija base.
        /// </summary>
        InsertBefore = 2,
        /// <summary>
        /// Inserta la tarea hija modificadora no más allá de la tarea hija base indicada en RelativeTaskID
        /// </summary>
        InsertAfter = 3,
        /// <summary>
        /// Inserta la tarea hija modificadora al final
        /// </summary>
        InsertLast = 4,
    }
}
