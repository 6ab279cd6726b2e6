/*
 * Plain serializable session holder with auto-properties only; unlike the mapped records, it has
 * no Table attribute, no SetOriginal tracking and no Clone.
 */
using System;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable]
    public class AppSession
    {
        public Guid Token { get; set; }
        public string Database { get; set; }
        public string UserName { get; set; }
        public string Machine { get; set; }
        public DateTime LoginDate { get; set; }
        public string ApplicationName { get; set; }
        public DateTime LastAccess { get; set; }
    }
}
