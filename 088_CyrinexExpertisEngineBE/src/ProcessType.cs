/*
 * Kind of a process: a plain process or one of four entity operations.
 */
namespace Cyrinex.Expertis.Engine.BE
{
    public enum ProcessType
    {
        Process,
        EntityAddnew,
        EntityValidate,
        EntityUpdate,
        EntityDelete
    }
}
