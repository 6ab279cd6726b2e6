/*
 * Caches one service instance per type for the tasks of a run. GetService returns the cached
 * instance, or when none is stored it creates one with the type's parameterless constructor and
 * caches it. RegisterService files an instance under the given type and every base class, so a
 * lookup by a base type finds it. A static provider refuses ContextBoundObject instances.
 */
using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public class ServiceProvider
    {
        Dictionary<System.Type, object> m_Services = new Dictionary<System.Type, object>();
        bool m_static;
        public ServiceProvider(bool @static)
        {
            this.m_static = @static;
        }

        public ServiceProvider()
            : this(false)
        {
        }

        public T GetService<T>()
        {
            return (T)GetService(typeof(T));
        }

        public object GetService(System.Type type)
        {
            object instance;
            m_Services.TryGetValue(type, out instance);
            // A stored null counts as missing and is replaced by a new instance.
            if (instance == null)
            {
                instance = Activator.CreateInstance(type);
                RegisterService(instance, type);
            }
            return instance;
        }

        public void RegisterService(object serviceInstance,System.Type type)
        {
            if (m_static && serviceInstance is ContextBoundObject)
            {
                throw new InvalidOperationException("Se está intentando almacenar un objeto que hereda de ContextBoundObject, en un proveedor de servicios estático.");
            }
            // For example, registering a C whose base is B, where B derives from object, stores
            // the instance under C and B. Interfaces are never keys, and a later registration
            // overwrites any shared base keys.
            while (type != typeof(object) && type != typeof(ValueType))
            {
                m_Services[type] = serviceInstance;
                type = type.BaseType;
            }            
        }

        public void RegisterService(object serviceInstance)
        {
            RegisterService(serviceInstance, serviceInstance.GetType());
        }

        public bool ContainsKey<T>()
        {
            return m_Services.ContainsKey(typeof(T));
        }

        public bool ContainsKey(System.Type type)
        {
            return m_Services.ContainsKey(type);
        }

        public bool TryGetValue<T>(out T value)
        {
            object instance;
            bool result = m_Services.TryGetValue(typeof(T), out instance);
            // Returns true whenever the key exists, even when the stored value is not a T and
            // value becomes default.
            value = instance is T ? (T)instance : default(T);
            return result;
        }

        public bool TryGetValue(System.Type type, out object value)
        {
            return m_Services.TryGetValue(type, out value);
        }
    }
}
