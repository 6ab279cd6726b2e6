/*
 * Exercises general-module business rules against a session opened once for the fixture: a
 * parameter flag read through ParametroGeneral, which keeps what it read for the life of the
 * instance; the required and unique code rules a Parametro save enforces when it goes through
 * DataEngine.Update; and Contador tasks that hand out padded document numbers. Rows are built by
 * NewRow from alternating column names and values. Codes get a random suffix so rows left by
 * earlier runs never collide with new ones.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Business.General;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Expertis.TestSupport;
using NUnit.Framework;

namespace Business.Tests
{
    // Rules of 174 General that the processes and screens lean on: the parameters read through their
    // per-run cache, a parameter's refusal of a repeated code, the counters giving document numbers.
    [TestFixture]
    public class GeneralTests
    {
        [OneTimeSetUp]
        public void Open() { TestSession.Open(); }

        [OneTimeTearDown]
        public void Close() { TestSession.Close(); }

        static string NewCode(string prefix)
        {
            // The prefix plus the first 8 hex digits of a new Guid, upper-cased, e.g. "P" +
            // "3F2A9C1B", so each call gives a code no earlier run has saved.
            return prefix + Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper();
        }

        static DataTable NewRow(BusinessHelper bo, params object[] values)
        {
            DataTable dt = bo.AddNew();
            DataRow dr = dt.NewRow();
            // Values alternate column name and value, so ("IDParametro", "X", "Valor", "y") sets
            // two columns; an odd count makes values[i + 1] run past the end and throw.
            for (int i = 0; i < values.Length; i += 2) dr[(string)values[i]] = values[i + 1];
            dt.Rows.Add(dr);
            return dt;
        }

        // Saved the way a screen saves: DataEngine.Update validates, then saves.
        static void Save(BusinessHelper bo, params object[] values)
        {
            DataEngine engine = new DataEngine();
            // Going through DataEngine with the entity name is the path whose validation messages
            // the tests below look for; CreateTransaction asks for the save to run in its own
            // transaction.
            engine.Update(new UpdateData { EntityName = bo.Entity, Data = NewRow(bo, values), CreateTransaction = true }, null);
        }

        static void SetParameter(string id, string value)
        {
            Parametro p = new Parametro();
            // Reads the parameter by its key; when none exists a new row keyed by id is made, so
            // the method works both as insert and as change.
            DataTable dt = p.SelOnPrimaryKey(id);
            if (dt.Rows.Count == 0) dt = NewRow(p, "IDParametro", id);
            dt.Rows[0]["Valor"] = value;
            p.Update(dt);
        }

        static string Message(Exception ex)
        {
            string s = string.Empty;
            // Joins the messages of the whole InnerException chain with " | ", so a validation
            // text wrapped inside outer exceptions is still found by StringAssert.Contains.
            for (; ex != null; ex = ex.InnerException) s += ex.Message + " | ";
            return s;
        }

        [Test]
        public void AParameterIsReadOnceForARunAndItsTextTakenAsAFlag()
        {
            SetParameter("BODEGAS", "S");
            ParametroGeneral run = new ParametroGeneral();
            Assert.IsTrue(run.GestionBodegas);

            SetParameter("BODEGAS", "N");
            // The instance read "S" before the change and keeps it, so a later change is seen only
            // by a new ParametroGeneral.
            Assert.IsTrue(run.GestionBodegas, "the run keeps the value it read");
            Assert.IsFalse(new ParametroGeneral().GestionBodegas, "a new run reads the new value");

            SetParameter("BODEGAS", "1");
            // "1" is read as true as well, so the flag accepts more than "S".
            Assert.IsTrue(new ParametroGeneral().GestionBodegas);
            SetParameter("BODEGAS", "N"); // the suites after this one run with no winery
        }

        [Test]
        public void AParameterNeedsItsCodeAndRefusesARepeatedOne()
        {
            // An empty code is refused with the required-field message before anything is saved.
            Exception ex = Assert.Catch<Exception>(() => Save(new Parametro(), "IDParametro", "", "Valor", "x"));
            StringAssert.Contains("El Parámetro es un dato obligatorio.", Message(ex));

            string id = NewCode("P");
            Save(new Parametro(), "IDParametro", id, "Valor", "uno");
            ex = Assert.Catch<Exception>(() => Save(new Parametro(), "IDParametro", id, "Valor", "dos"));
            StringAssert.Contains("El Parámetro " + id + " ya existe.", Message(ex));
            // The refused second save leaves the first value, "uno", in place.
            Assert.AreEqual("uno", new Parametro().Texto(id));
        }

        [Test]
        public void ACounterGivesItsNextNumberSkippingThoseAlreadyUsed()
        {
            string id = NewCode("K");
            // Characters 1 to 3 of the code, e.g. "K3F2A9C1B" gives "3F2", used as the counter's
            // text prefix.
            string texto = id.Substring(1, 3);
            // The counter starts at 7 with length 4 and Numerico false, so each number is the
            // prefix followed by the value padded to 4 digits.
            new Contador().Update(NewRow(new Contador(), "IDContador", id, "Texto", texto, "Contador", 7, "Longitud", 4, "Numerico", false));

            DataEngine engine = new DataEngine();
            // Each call returns the counter's current value and moves it on: 7 gives texto +
            // "0007", the next call texto + "0008".
            Assert.AreEqual(texto + "0007", engine.ExecuteTask(typeof(Contador), "CounterValueID", id));
            Assert.AreEqual(texto + "0008", engine.ExecuteTask(typeof(Contador), "CounterValueID", id));

            // A number typed by hand into the target entity's field is not given again.
            SetParameter(texto + "0009", "x");
            // TargetClass and TargetField tell the task where numbers already in use are found;
            // texto + "0009" exists as a Parametro code, so 0009 is skipped and 0010 returned.
            Contador.DatosCounterValue data = new Contador.DatosCounterValue { IDCounter = id, TargetClass = new Parametro(), TargetField = "IDParametro" };
            Assert.AreEqual(texto + "0010", engine.ExecuteTask(typeof(Contador), "CounterValue", data));
            // After handing out 10 the stored counter holds 11, the next number to try.
            Assert.AreEqual(11, Convert.ToInt32(new Contador().SelOnPrimaryKey(id).Rows[0]["Contador"]));
        }
    }
}
