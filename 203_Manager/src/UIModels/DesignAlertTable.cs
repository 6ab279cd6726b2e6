/*
 * Plain holder for one table in an alert design: its name, alias, fields, link field arrays and
 * flags. Nothing notifies, and the list and arrays start null until assigned.
 */
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine;

namespace Manager.UIModels
{
    public class DesignAlertTable
    {
        public string Name { get; set; }

        public bool IsMainEntityTable { get; set; }

        public string Alias { get; set; }

        public List<DesignAlertField> Fields { get; set; }

        public string[] LinkFields { get; set; }

        public string[] ForeignLinkFields { get; set; }

        public bool IsSelectableAfter { get; set; }

        public bool IsSelectableBefore { get; set; }

        public bool IsFilterable { get; set; }
    }
}
