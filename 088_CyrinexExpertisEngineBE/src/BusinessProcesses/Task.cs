/*
 * ITask is the contract for one step: it takes the data and the shared services and returns the
 * data for the next step. TaskAttribute marks methods, and FlowControlAttribute gives a class a
 * Guid ID and optionally the constructor type that builds it.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    [AttributeUsage(AttributeTargets.Method)]
    public class TaskAttribute : Attribute
    {
    }

    public interface ITask
    {
        object Execute(object data, ServiceProvider services);
    }

    [AttributeUsage(AttributeTargets.Class)]
    public class FlowControlAttribute : Attribute
    {
        public Guid ID;
        public Type ConstructorType;

        public FlowControlAttribute(string id)
        {
            ID = new Guid(id);
        }

        public FlowControlAttribute(string id, Type constructorType)
        {
            ID = new Guid(id);
            ConstructorType = constructorType;
            
        }
    }
}
