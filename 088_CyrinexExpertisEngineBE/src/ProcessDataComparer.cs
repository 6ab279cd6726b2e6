/*
 * Orders ProcessData items first by state, then by dependency depth. The constructor builds a
 * graph of ReferencedProcess nodes keyed by process ID. Each process becomes a child of the
 * processes named in its AfterTask and BeforeTask, which pushes it to a deeper level. Compare
 * reads those levels and reverses them for deleted items, so dependents come first there.
 */
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE
{
    internal class ProcessDataComparer : IComparer<ProcessData>
    {
        private readonly Dictionary<string, ReferencedProcess> _referencesDict = new Dictionary<string, ReferencedProcess>();

        public ProcessDataComparer(IEnumerable<ProcessData> processes)
        {
            foreach (var process in processes)
            {
                // Registers every process even without references, so Compare finds each ID in the
                // dictionary.
                GetReference(process.ProcessID);
                if (!string.IsNullOrEmpty(process.AfterTask))
                    AddReference(process.AfterTask, process.ProcessID);

                if (!string.IsNullOrEmpty(process.BeforeTask))
                    AddReference(process.BeforeTask, process.ProcessID);
            }
        }

        private void AddReference(string referencedProcessId, string childProcessId)
        {
            var reference = GetReference(referencedProcessId);
            // AddChild raises the child's level and throws InvalidOperationException when a chain
            // of references leads back to the referenced process.
            reference.AddChild(GetReference(childProcessId));
        }

        private ReferencedProcess GetReference(string processId)
        {
            ReferencedProcess reference = null;
            if (!_referencesDict.TryGetValue(processId, out reference))
            {
                reference = new ReferencedProcess(processId);
                _referencesDict.Add(processId, reference);
            }
            return reference;
        }

        #region IComparer<ProcessData> Members

        public int Compare(ProcessData x, ProcessData y)
        {
            if (x.State != y.State)
                return (int)x.State - (int)y.State;

            var value = _referencesDict[x.ProcessID].Level - _referencesDict[y.ProcessID].Level;

            // For deleted items a deeper process sorts earlier: levels 2 and 0 give 2, negated to
            // -2.
            if (x.State == DataObjectState.Deleted)
                value = -value;

            return value;
        }

        #endregion
    }
}
