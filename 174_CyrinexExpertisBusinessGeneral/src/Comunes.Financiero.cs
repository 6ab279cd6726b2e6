using System;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Business.General
{
    public partial class Comunes
    {
        /// <summary>
        /// The accounting part's gateway (073's FinancieroInterface), made by its assembly and class
        /// name since this part does not reference it; the rules of the other parts ask their
        /// account checks through it.
        /// </summary>
        [Task]
        public static IFinanciero CreateFinancieroGeneral(object data, ServiceProvider services)
        {
            System.Runtime.Remoting.ObjectHandle handle = Activator.CreateInstance("Expertis.Business.Financiero", "Cyrinex.Expertis.Business.Financiero.FinancieroInterface");
            return (IFinanciero)handle.Unwrap();
        }
    }
}
