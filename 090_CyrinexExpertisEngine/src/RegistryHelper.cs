using System;
using Microsoft.Win32;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Reads the program's settings kept in the registry of the machine (under HKEY_LOCAL_MACHINE,
    /// also where a 32-bit install writes on a 64-bit system), falling back to the current user's.
    /// </summary>
    public static class RegistryHelper
    {
        /// <summary>
        /// The value, or null when neither the key nor the value exist.
        /// </summary>
        public static object ReadFromExpertisRegistry(string keyPath, string valueName)
        {
            foreach (RegistryView view in new[] { RegistryView.Registry64, RegistryView.Registry32 })
            {
                object value = ReadValue(RegistryHive.LocalMachine, view, keyPath, valueName);
                if (value != null)
                {
                    return value;
                }
            }
            return ReadValue(RegistryHive.CurrentUser, RegistryView.Default, keyPath, valueName);
        }

        private static object ReadValue(RegistryHive hive, RegistryView view, string keyPath, string valueName)
        {
            try
            {
                using (RegistryKey baseKey = RegistryKey.OpenBaseKey(hive, view))
                using (RegistryKey key = baseKey.OpenSubKey(keyPath))
                {
                    return key == null ? null : key.GetValue(valueName);
                }
            }
            catch (Exception ex) when (ex is UnauthorizedAccessException || ex is System.Security.SecurityException || ex is PlatformNotSupportedException || ex is System.IO.IOException)
            {
                return null;
            }
        }
    }
}
