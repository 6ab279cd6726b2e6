/*
 * Holds a single public Deleted flag that callers can set and read.
 */
namespace Cyrinex.Expertis.Engine.BE
{
    public class DeleteProcessContext
    {
        public bool Deleted;
    }
}
