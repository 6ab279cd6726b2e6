/*
 * Receives WPF trace output as a TraceListener: Write ignores partial messages, and WriteLine
 * filters data-binding messages. WriteLine drops a message when the binding trace switch is Off,
 * when it does not split into three colon-separated parts, or when its middle part matches a known
 * spurious error; no path in it writes anything out. GetPreambleMessage walks the call stack to
 * the nearest BindingExpression frame and formats that method's parameter list.
 */
using System.Diagnostics;
using System.Windows.Data;
using System.Text;
using System.Reflection;
using System.Runtime.CompilerServices;

namespace Manager
{
    public class BindingTraceListener : TraceListener
    {
        public override void Write(string message)
        {
        }

        public override void WriteLine(string message)
        {
            //messages are buffered; this flushed the the buffer to the listeners.
            PresentationTraceSources.Refresh();
            if (PresentationTraceSources.DataBindingSource.Switch.Level == SourceLevels.Off)
                return;

            // For example "A: B: C" gives three parts and "B" is the text compared below, while a
            // message whose text itself contains a colon gives more parts and is dropped.
            string[] messageParts = message.Split(':');
            if (messageParts.Length != 3)
                return;

            string errorMessage = messageParts[1].Trim();

            #region Suppressed Error Messages
            //WPF is "broken" in that when a nested binding has a binding error on the inner
            //binding you can get spurious errors. Here we filter those out.
            if (errorMessage == "'DesiredHeight' property not found on 'object' ''ContentPresenter' (Name='Content')'. BindingExpression")
                return;
            #endregion

            return;

        }

        /// <summary>
        /// NoInlining keeps this method as its own frame 0, so the walk that starts at frame 1
        /// begins with its caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        static string GetPreambleMessage()
        {
            StringBuilder methodName = new StringBuilder();

            StackTrace st = new StackTrace();

            int n = 0;
            StackFrame sf;
            MethodBase mb;
            string declaringType;
            do
            {
                n++;
                sf = st.GetFrame(n);
                mb = sf.GetMethod();
                declaringType = mb.ReflectedType.FullName;
            } while (!declaringType.StartsWith("System.Windows.Data.BindingExpression"));

            System.Reflection.ParameterInfo[] pi = mb.GetParameters();

            // Each parameter is written as its type name then its name, comma-separated, e.g.
            // "String path, Object item ): ".
            for (int i = 0; i < pi.Length; i++)
            {
                methodName.Append(pi[i].ParameterType.Name);
                methodName.Append(" ");
                methodName.Append(pi[i].Name);
                if (i != pi.Length - 1)
                    methodName.Append(", ");
            }

            methodName.Append(" ): ");

            return methodName.ToString();
        }
    }
}
