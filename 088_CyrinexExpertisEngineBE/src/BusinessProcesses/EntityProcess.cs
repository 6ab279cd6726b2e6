/*
 * Names the four entity-level steps: add new, validate, update and delete.
 */
namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public enum EntityProcess
    {
        Addnew,
        Validate,
        Update,
        Delete
    }
}
