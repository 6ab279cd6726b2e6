using System.Data.Common;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SqlDAL;
using NUnit.Framework;

namespace Engine.Tests
{
    // The command text that SQL Server's provider writes for the rows the engine saves.
    [TestFixture]
    public class UpdateCommandTests
    {
        readonly SqlAdminData provider = new SqlAdminData();

        [Test]
        public void InsertLeavesOutNullsAndPassesBinariesAsParameters()
        {
            UpdateInfo info = new UpdateInfo("tbMaestroArticulo", DataObjectState.New);
            info.NewValues.Add("IDArticulo", "A1");
            info.NewValues.Add("Desc", null);
            info.NewValues.Add("Foto", new byte[] { 1, 2 });
            info.NewValues.Add("Precio", 1.5m);
            DbCommand command = provider.GetCommandForUpdate(info);
            Assert.AreEqual("insert into tbMaestroArticulo ([IDArticulo], [Foto], [Precio]) values (N'A1', @Foto, 1.5)", command.CommandText);
            Assert.AreEqual(1, command.Parameters.Count);
            Assert.AreEqual(new byte[] { 1, 2 }, command.Parameters["@Foto"].Value);
        }

        [Test]
        public void UpdateFiltersOnKeysAndOldValuesAndUpsertAddsTheInsert()
        {
            UpdateInfo info = new UpdateInfo("tbParametro", DataObjectState.Modified, true);
            info.NewValues.Add("Valor", "2");
            info.KeyValues.Add("IDParametro", "MONINTA");
            info.OldValues.Add("Valor", null);
            Assert.AreEqual("update tbParametro set [Valor] = N'2' where ([IDParametro] = N'MONINTA' and [Valor] is null);\r\n"
                + "if @@ROWCOUNT = 0\r\n\tinsert into tbParametro ([Valor], [IDParametro]) values (N'2', N'MONINTA')",
                provider.GetCommandForUpdate(info).CommandText);
        }

        [Test]
        public void DeleteFiltersOnKeysOnly()
        {
            UpdateInfo info = new UpdateInfo("tbPais", DataObjectState.Deleted);
            info.KeyValues.Add("IDPais", 34);
            Assert.IsNull(info.NewValues);
            Assert.AreEqual("delete from tbPais where ([IDPais] = 34)", provider.GetCommandForUpdate(info).CommandText);
        }
    }
}
