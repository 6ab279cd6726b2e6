#region Directivas Using

using System;
using System.Diagnostics;
using System.Windows;

#endregion

namespace Manager
{
    public static class Extensions
    {
        public static Boolean DebugNullAssert(this Object obj, string message)
        {
#if DEBUG
            Boolean isNull = (obj == null);

            if (isNull)
            {
                string text = string.Format("{0}{1}{1}{2}", message, Environment.NewLine, GetStackDetails());

                Debug.Fail("ASSERTION FAILED!", text);
                Debug.WriteLine(text);
            }

            return isNull;
#else
            Boolean isNull = (obj == null);

            return isNull;
#endif
        }

        #region Obtiene pila de llamadas
        private static String GetStackDetails()
        {
            StackFrame frame = new StackFrame(2, true);

            string stackDetails = string.Format("{1}{0}{1}Method: {2}{1}Line: {3}", frame.GetFileName(), Environment.NewLine, frame.GetMethod(), frame.GetFileLineNumber() - 1);

            return stackDetails;
        }
        #endregion
    }
}
