namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// Decides what a flow control does when a visited task throws.
    /// </summary>
    public enum OnExceptionBehaviour
    {
        /// <summary>
        /// Lanza la excepción inmediatamente.
        /// </summary>
        ThrowException,
        /// <summary>
        /// No detiene la ejecución de la tarea y continúa con la tarea definida luego de la tarea en la cual se genera el error.
        /// </summary>
        NextTask,
        /// <summary>
        /// No detiene la ejecución de la tarea y vuelve a ejecutar la tarea original que causó el error.
        /// </summary>
        NextLoop,
        /// <summary>
        /// Detiene la ejecución de la tarea no continúa con la siguiente y sale de la tarea en la cual se genera el error.
        /// </summary>
        Exit,
        // The business processes also call a loop that goes on with the next element after a
        // failed one ContinueNextElement or Ignore, and one that raises the error Error.
        ContinueNextElement = NextLoop,
        Ignore = NextLoop,
        Error = ThrowException,
        // ... and the accounting processes ContinueNextTask or DoNothing for a loop that goes on
        // with the next element.
        ContinueNextTask = NextLoop,
        DoNothing = NextLoop,
        // ... and the production processes Continue for a loop that goes on with the next element.
        Continue = NextLoop
    }
}
