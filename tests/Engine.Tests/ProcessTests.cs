using System;
using System.Collections;
using System.Collections.Generic;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using NUnit.Framework;

namespace Engine.Tests
{
    // The business process rules: tasks chained in order, the exception behaviours, flow controls.
    [TestFixture]
    public class ProcessTests
    {
        class Chain : Process
        {
            public OnExceptionBehaviour Behaviour { set { OnExceptionBehaviour = value; } }
            public bool AfterRunCalled;
            public override void RegisterTasks()
            {
                AddTask<int, int>((x, s) => x + 1);
                AddTask<int, int>((x, s) => { if (x == 5) throw new InvalidOperationException("cinco"); return x * 10; });
                AddTask<int, int>((x, s) => x + 3);
            }
            protected override void AfterRun(object initData, object currentData, ServiceProvider services) { AfterRunCalled = true; }
        }

        class Loop : Process
        {
            public List<int> Seen = new List<int>();
            public override void RegisterTasks()
            {
                AddIfThenTask<IList, IList>((l, s) => l.Count > 0, (l, s) => { l.Remove(0); return l; });
                AddForEachTask<int>((x, s) => { if (x == 3) throw new ArgumentException(); Seen.Add(x); }, OnExceptionBehaviour.NextLoop);
            }
        }

        [Test]
        public void TasksRunInOrderAndHandOnTheirResult()
        {
            Assert.AreEqual(23, new Chain().Run(1));
        }

        [Test]
        public void ExceptionBehaviours()
        {
            Chain throwing = new Chain { Behaviour = OnExceptionBehaviour.ThrowException };
            Assert.AreEqual("cinco", Assert.Throws<InvalidOperationException>(() => throwing.Run(4)).Message);

            Chain next = new Chain { Behaviour = OnExceptionBehaviour.NextTask };
            Assert.AreEqual(8, next.Run(4), "the failing task is skipped and its input goes on");
            Assert.IsTrue(next.AfterRunCalled);

            Chain exit = new Chain { Behaviour = OnExceptionBehaviour.Exit };
            Assert.IsNull(exit.Run(4));
            Assert.IsFalse(exit.AfterRunCalled);
        }

        [Test]
        public void IfThenAndForEachFlowControls()
        {
            Loop loop = new Loop();
            object result = loop.Run(new ArrayList { 0, 1, 3, 4 });
            Assert.AreEqual(new[] { 1, 4 }, loop.Seen.ToArray(), "the if-then removed 0, the loop went past the failing item");
            Assert.AreEqual(2, ((ArrayList)result).Count);

            loop = new Loop();
            loop.Run(new ArrayList());
            Assert.IsEmpty(loop.Seen);
        }
    }
}
