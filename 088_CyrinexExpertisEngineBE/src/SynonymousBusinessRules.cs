using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Rules where a column may stand for another one (AddSynonymous(column, synonymOf)): a change
    /// of the column, when it has no rule of its own, runs the rule of the column it stands for,
    /// with the rule data still naming the changed column. A rule given to the column itself wins.
    /// </summary>
    public class SynonymousBusinessRules : BusinessRules
    {
        private readonly Dictionary<string, string> m_synonyms = new Dictionary<string, string>(StringComparer.InvariantCultureIgnoreCase);

        public void AddSynonymous(string columnName, string synonymOf)
        {
            m_synonyms[columnName] = synonymOf;
        }

        public override void Execute(BusinessRuleData ruleData, ServiceProvider services)
        {
            string synonymOf;
            if (!ContainsKey(ruleData.ColumnName) && ruleData.ColumnName != null
                && m_synonyms.TryGetValue(ruleData.ColumnName, out synonymOf) && ContainsKey(synonymOf))
            {
                if (services == null)
                {
                    services = new ServiceProvider();
                }
                ProcessServer.ExecuteTask<BusinessRuleData>(this[synonymOf], ruleData, services);
                if (ContainsKey("*"))
                {
                    ProcessServer.ExecuteTask<BusinessRuleData>(this["*"], ruleData, services);
                }
                return;
            }
            base.Execute(ruleData, services);
        }
    }
}
