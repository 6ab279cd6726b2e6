using System;
using System.Data;
using System.Linq;
using Cyrinex.Expertis.Business.Negocio;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Expertis.TestSupport;
using NUnit.Framework;

namespace Data.Tests
{
    // A business object (077 TipoArticulo over tbMaestroTipoArticulo) reads and writes its table
    // through BusinessHelper, the engine's DAL, SqlAdminData's path and the stand-in.
    [TestFixture]
    public class BusinessHelperTests
    {
        [OneTimeSetUp]
        public void Open() { TestSession.Open(); }

        [OneTimeTearDown]
        public void Close() { TestSession.Close(); }

        static string NewCode()
        {
            return "T" + Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper();
        }

        static void Add(TipoArticulo tipos, string code, object description)
        {
            DataTable data = tipos.AddNew();
            DataRow row = data.NewRow();
            row["IDTipo"] = code;
            row["DescTipo"] = description;
            data.Rows.Add(row);
            tipos.Update(data);
        }

        [Test]
        public void UpdateAddsARowThatFilterReadsBack()
        {
            var tipos = new TipoArticulo();
            string code = NewCode();
            Add(tipos, code, "Tipo de prueba");

            DataTable read = tipos.Filter(new FilterItem("IDTipo", code));
            Assert.AreEqual(1, read.Rows.Count);
            Assert.AreEqual("Tipo de prueba", read.Rows[0]["DescTipo"]);
            Assert.AreEqual("admin", read.Rows[0]["UsuarioAudi"], "the audit columns name the session's user");
            Assert.IsFalse(read.Rows[0].IsNull("FechaCreacionAudi"));
        }

        // A description typed with spaces around it is stored trimmed when the row is added, as it
        // is when a row is changed.
        [Test]
        public void AnAddedRowIsStoredTrimmed()
        {
            var tipos = new TipoArticulo();
            string code = NewCode();
            Add(tipos, code, " Tipo con espacios ");

            Assert.AreEqual("Tipo con espacios", tipos.Filter(new FilterItem("IDTipo", code)).Rows[0]["DescTipo"]);
        }

        [Test]
        public void DataEngineCalledOnANewObjectReadsThroughItsContext()
        {
            var tipos = new TipoArticulo();
            string code = NewCode();
            Add(tipos, code, "Leído por DataEngine");

            // The screens' one-line form: the call goes straight to a new object.
            DataTable read = new DataEngine().Filter("tbMaestroTipoArticulo", new FilterItem("IDTipo", code));
            Assert.AreEqual("Leído por DataEngine", read.Rows[0]["DescTipo"]);
        }

        [Test]
        public void UpdateOfAReadRowChangesIt()
        {
            var tipos = new TipoArticulo();
            string code = NewCode();
            Add(tipos, code, "Antes");

            DataTable read = tipos.Filter(new FilterItem("IDTipo", code));
            read.Rows[0]["DescTipo"] = "Después";
            tipos.Update(read);

            Assert.AreEqual("Después", tipos.Filter(new FilterItem("IDTipo", code)).Rows[0]["DescTipo"]);
        }

        [Test]
        public void AFilterOnANullValueFindsTheRowsWithoutIt()
        {
            var tipos = new TipoArticulo();
            string empty = NewCode(), filled = NewCode();
            Add(tipos, empty, DBNull.Value);
            Add(tipos, filled, "Con descripción");

            Filter filter = new Filter();
            filter.Add("DescTipo", null);
            string[] found = tipos.Filter(filter).Rows.Cast<DataRow>().Select(r => (string)r["IDTipo"]).ToArray();
            CollectionAssert.Contains(found, empty);
            CollectionAssert.DoesNotContain(found, filled);
        }
    
        // A filter of '' on an int column (MNTOFINCA "Abrir Obra" on a vineyard with no project): SQL
        // Server takes the empty string as 0 in the column's type; on a text column it stays ''.
        [Test]
        public void AnEmptyStringComparedWithAnIntColumnIsTakenAsZero()
        {
            DataTable read = new DataEngine().Filter("tbMaestroTipoMovimiento", new StringFilterItem("IDTipoMovimiento", ""));
            CollectionAssert.AreEqual(new[] { "INV" }, read.Rows.Cast<DataRow>().Select(r => (string)r["CodTipoMovimiento"]).ToArray());
            Assert.AreEqual(0, new DataEngine().Filter("tbMaestroTipoMovimiento", new StringFilterItem("CodTipoMovimiento", "")).Rows.Count);
        }

        // Two users read the same row; the second save finds it changed by the first and is refused.
        [Test]
        public void ASaveOverARowChangedSinceItWasReadIsRefused()
        {
            var tipos = new TipoArticulo();
            string code = NewCode();
            Add(tipos, code, "Leído");

            DataTable first = tipos.Filter(new FilterItem("IDTipo", code));
            DataTable second = tipos.Filter(new FilterItem("IDTipo", code));
            first.Rows[0]["DescTipo"] = "Primero";
            tipos.Update(first);
            second.Rows[0]["DescTipo"] = "Segundo";

            Assert.Throws<DBConcurrencyException>(() => tipos.Update(second));
            Assert.AreEqual("Primero", tipos.Filter(new FilterItem("IDTipo", code)).Rows[0]["DescTipo"]);
        }

        // A screen's save (DataEngine.Update with a transaction) that fails part way writes
        // nothing: the rows saved before the failing one are rolled back.
        [Test]
        public void ASaveThatFailsPartWayWritesNothing()
        {
            var tipos = new TipoArticulo();
            string existing = NewCode(), added = NewCode();
            Add(tipos, existing, "Ya existe");

            DataTable data = tipos.AddNew();
            data.Rows.Add(added, "Nuevo");
            data.Rows.Add(existing, "Repetido");
            var save = new UpdateData { EntityName = "TipoArticulo", CreateTransaction = true, Data = data };
            DataEngine engine = new DataEngine();
            Assert.Catch(() => engine.Update(save, null), "the second row repeats a key");

            Assert.AreEqual(0, tipos.Filter(new FilterItem("IDTipo", added)).Rows.Count);
            Assert.AreEqual("Ya existe", tipos.Filter(new FilterItem("IDTipo", existing)).Rows[0]["DescTipo"]);
        }
    }
}
