using System;

namespace Manager
{
    ///<summary>
    ///Eventargs for the CloseRequest from an ViewModel
    ///</summary>
    public class CloseRequestEventArgs : EventArgs
    {
        public bool? Result { get; private set; }

        /// <summary>
        /// Leaves Result null, meaning no dialog result.
        /// </summary>
        internal CloseRequestEventArgs()
        {
        }

        /// <summary>
        /// Construction is limited to this assembly.
        /// </summary>
        internal CloseRequestEventArgs(bool? result)
        {
            Result = result;
        }
    }
}
