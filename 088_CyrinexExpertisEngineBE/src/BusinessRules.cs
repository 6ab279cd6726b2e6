/*
 * Maps column names, compared case-insensitively, to rule delegates over BusinessRuleData. Execute
 * runs the rule for the changed column and then the rule stored under "*", sharing one
 * ServiceProvider. The protected overload first takes the provider from a context entry and tries
 * to remove that entry.
 */
using System;
using System.Collections.Generic;
using static Cyrinex.Expertis.Engine.Global;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Engine.BE
{
    public struct BusinessRuleData
    {
        public string ColumnName;
        public object Value;
        public IPropertyAccessor Current;
        public IPropertyAccessor Context;
        public BusinessRuleData(string columName, object value, IPropertyAccessor current, IPropertyAccessor context)
        {
            ColumnName = columName;
            Value = value;
            Current = current;
            Context = context;
        }
    }

    public class BusinessRules :Dictionary<string,Task<BusinessRuleData>>
    {        
        public BusinessRules()
            : base(StringComparer.InvariantCultureIgnoreCase)
        {
        }

        protected void Execute(BusinessRuleData ruleData)
        {
            // The services are read before the removal, so the rules still receive them; a failed
            // removal is ignored.
            ServiceProvider services = (ServiceProvider)ruleData.Context["@@_exp_services"];
            try
            {
                ((BusinessData)ruleData.Context).Remove("@@_exp_services");
            }
            catch
            { 
                // No hacer nada, es igual que no se pueda eliminar, no tendrá ningún efecto
            }
            Execute(ruleData,services);
        }
        
        public virtual void Execute(BusinessRuleData ruleData, ServiceProvider services)
        {
            // A provider is created only when at least one rule will run. For example, column
            // "price" with rules under "Price" and "*" runs the column rule first and then the
            // wildcard rule.
            if (ContainsKey(ruleData.ColumnName) || ContainsKey("*"))
            {
                if (services == null)
                {
                    services = new ServiceProvider();
                }
                if (ContainsKey(ruleData.ColumnName))
                {
                    ProcessServer.ExecuteTask<BusinessRuleData>(this[ruleData.ColumnName], ruleData, services);
                }
                if (ContainsKey("*"))
                {
                    ProcessServer.ExecuteTask<BusinessRuleData>(this["*"], ruleData, services);
                }
            }
            else
            {
                ruleData.Current = null;
            }
        }
    }
}
