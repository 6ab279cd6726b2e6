using System;
using System.Linq;
using System.Reflection;
using NUnit.Framework;

// Runs every [Test] of the assemblies named on the command line (SetUp/TearDown and
// OneTimeSetUp/OneTimeTearDown honoured) and closes with the line "N passed, N failed".
// TEST_DONE names a file of tests, one full name a line, that an earlier run of the same assembly
// passed before Mono stopped in native code: they are left out, as the data holds their changes.
static class Program
{
    static int passed, failed, skipped;
    static System.Collections.Generic.HashSet<string> done = new System.Collections.Generic.HashSet<string>(
        System.IO.File.Exists(Environment.GetEnvironmentVariable("TEST_DONE") ?? "") ? System.IO.File.ReadAllLines(Environment.GetEnvironmentVariable("TEST_DONE")) : new string[0]);

    static int Main(string[] args)
    {
        foreach (string path in args)
        {
            Assembly asm = Assembly.LoadFrom(path);
            foreach (Type type in asm.GetTypes().Where(t => t.IsClass && !t.IsAbstract && t.GetMethods().Any(IsTest)).OrderBy(t => t.FullName))
                RunFixture(type, Environment.GetEnvironmentVariable("TEST_FILTER"));
        }
        Console.WriteLine("{0} passed, {1} failed{2}", passed, failed, skipped > 0 ? ", " + skipped + " skipped" : "");
        return failed == 0 ? 0 : 1;
    }

    static bool IsTest(MethodInfo m)
    {
        return m.IsDefined(typeof(TestAttribute), true) || m.IsDefined(typeof(TestCaseAttribute), true);
    }

    static MethodInfo[] With<T>(Type type) where T : Attribute
    {
        return type.GetMethods().Where(m => m.IsDefined(typeof(T), true)).ToArray();
    }

    static void RunFixture(Type type, string filter)
    {
        var tests = type.GetMethods().Where(IsTest).Where(m => string.IsNullOrEmpty(filter) || (type.FullName + "." + m.Name).Contains(filter)).Where(m => !done.Contains(type.FullName + "." + m.Name)).OrderBy(m => m.Name).ToArray();
        if (tests.Length == 0) return;
        object fixture = Activator.CreateInstance(type);
        try
        {
            foreach (MethodInfo m in With<OneTimeSetUpAttribute>(type)) m.Invoke(fixture, null);
        }
        catch (Exception e)
        {
            failed += tests.Length;
            Report(type.FullName + " (OneTimeSetUp)", e);
            return;
        }
        foreach (MethodInfo test in tests)
        {
            var cases = test.GetCustomAttributes(typeof(TestCaseAttribute), true).Cast<TestCaseAttribute>().Select(c => c.Arguments).ToList();
            if (cases.Count == 0) cases.Add(null);
            foreach (object[] arguments in cases)
                RunTest(fixture, type, test, arguments);
        }
        foreach (MethodInfo m in With<OneTimeTearDownAttribute>(type)) Call(fixture, m, type.FullName + " (OneTimeTearDown)");
    }

    static void RunTest(object fixture, Type type, MethodInfo test, object[] arguments)
    {
        string name = type.FullName + "." + test.Name + (arguments == null ? "" : "(" + string.Join(", ", arguments) + ")");
        if (done.Contains(name)) return;
        try
        {
            using (new NUnit.Framework.Internal.TestExecutionContext.IsolatedContext())
            {
            foreach (MethodInfo m in With<SetUpAttribute>(type)) m.Invoke(fixture, null);
            try { test.Invoke(fixture, arguments); }
            finally { foreach (MethodInfo m in With<TearDownAttribute>(type)) m.Invoke(fixture, null); }
            }
            passed++;
            Console.WriteLine("PASS " + name);
        }
        catch (Exception e)
        {
            Exception inner = e is TargetInvocationException && e.InnerException != null ? e.InnerException : e;
            if (inner is IgnoreException || inner is InconclusiveException) { skipped++; Console.WriteLine("SKIP " + name + ": " + inner.Message); return; }
            failed++;
            Report(name, e);
        }
    }

    static void Call(object fixture, MethodInfo m, string name)
    {
        try { m.Invoke(fixture, null); }
        catch (Exception e) { failed++; Report(name, e); }
    }

    static void Report(string name, Exception e)
    {
        Exception inner = e is TargetInvocationException && e.InnerException != null ? e.InnerException : e;
        Console.WriteLine("FAIL " + name + ": " + inner.GetType().Name + ": " + inner.Message);
        Console.WriteLine(inner.StackTrace);
    }
}
