/*
 * Event data pairing an alert with a data row; the private constructor blocks creation with new
 * from outside the class.
 */
using System;
using Cyrinex.Expertis.Engine.BE.Alerts;
using System.Data;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
    public class AlertExtensionArgs : EventArgs
    {
        private AlertExtensionArgs() { }
        public AlertBusiness Alert { get; set; }
        public DataRow Row { get; set; }
    }
}
