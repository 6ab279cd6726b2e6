/*
 * Contract for running a program, given its Program data, the main form and extra arguments.
 */
namespace Cyrinex.Expertis.Engine
{
    public interface IMenuProgram
    {
        void Run(Program programInfo, System.Windows.Forms.Form mainForm, params object[] list);
    }
}
