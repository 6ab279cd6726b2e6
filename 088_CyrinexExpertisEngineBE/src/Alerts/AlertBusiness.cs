/*
 * Holds one alert's definition: trigger, target entity and table, filter and recipient tables and
 * conditions, message settings, and the assembly and class of an optional extension. The
 * AlertExtension property builds that extension by reflection on first read and caches it in a
 * private field.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using Cyrinex.Expertis.Engine.DataObjects;
using System.Security.Principal;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
    public class AlertBusiness
    {
        private IAlertExtension _alertExtension;

        public Guid Id { get; set; }
        public AlertType AlertType { get; set; }
        public string Description { get; set; }
        public AlertTrigger Trigger { get; set; }
        public Guid? Database { get; set; }
        public Guid Entity { get; set; }
        public string EntityTableName { get; set; }
        public AlertTableElement[] FilterTables { get; set; }
        public AlertTableElement[] FilterTablesMany { get; set; }
        public AlertConditionsElement FilterConditions { get; set; }
        public AlertMessageComposerElement MessageComposer { get; set; }
        public string MessageText { get; set; }
        public List<string> Recipients { get; set; }
        public AlertTableElement[] RecipientTables { get; set; }
        public AlertTableElement[] RecipientTablesMany { get; set; }
        public AlertConditionsElement RecipientConditions { get; set; }
        public string AssemblyName { get; set; }
        public string ClassFullName { get; set; }

        public IAlertExtension AlertExtension
        {
            get
            {

                // A failed or skipped creation leaves the field null, so every later read tries to
                // load it again.
                if (_alertExtension == null)
                {
                    try
                    {
                        if (AssemblyName != null && ClassFullName != null)
                        {

                            Assembly assembly = Global.LoadAssembly(AssemblyName);
                            // With ignoreCase true, the class name matches regardless of case.
                            // CreateInstance returns null for an unknown type, and a type not
                            // implementing IAlertExtension makes the cast throw into the catch.
                            _alertExtension = (IAlertExtension)assembly.CreateInstance(ClassFullName, true);
                        }
                    }
                    catch (Exception ex)
                    {
                        // The error is logged with the alert's Description and swallowed, and the
                        // getter then returns null.
                        Global.WriteToEventLog(ex, "No se ha podido crear una instancia de la clase de extensión de la alerta {0}" ,Description);
                    }
                }
                return _alertExtension;
            }
        }
    }
}
