/*
 * Node in a process dependency graph whose Level is at least one more than each parent's, giving a
 * dependency depth. AddChild links a child and pushes levels down its subtree.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Cyrinex.Expertis.Engine.BE
{
    internal class ReferencedProcess
    {
        private List<ReferencedProcess> _children = new List<ReferencedProcess>();

        public ReferencedProcess(string processID)
        {
            this.ProcessID = processID;
        }

        public readonly string ProcessID;

        public int Level { get; private set; }

        public void AddChild(ReferencedProcess childProcess)
        {
            if (!_children.Contains(childProcess))
                _children.Add(childProcess);

            childProcess.SetLevel(Level + 1, this);
        }

        private void SetLevel(int newLevel, ReferencedProcess source)
        {
            // source is the node whose AddChild started the update; reaching it again means a
            // cycle.
            if (source == this)
                throw new InvalidOperationException(string.Format("Se ha encontrado un anidamiento de dependencias en {0}.", ProcessID));

            // Levels only rise, so an already deeper node and its subtree are left alone. For
            // example, A at 0 adding B puts B at 1 and B's children at 2.
            if (Level <= newLevel)
            {
                Level = newLevel;
                foreach (var child in _children)
                {
                    child.SetLevel(Level + 1, source);
                }
            }
        }
    }
}
