/*
 * Carries a single command argument object to CommandExecuted event handlers.
 */
using System;

namespace Manager
{
    public class CommandEventArgs : EventArgs
    {
        public CommandEventArgs(object argument)
        {
            Argument = argument;
        }

        public object Argument { get; set; }
    }
}
