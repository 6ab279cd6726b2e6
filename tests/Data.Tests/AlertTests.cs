/*
 * Checks entity alerts end to end: each test stores an Alert whose FilterFrom, FilterWhere and
 * MessageComposer hold XML-serialized element objects, resets the alerts cache, then inserts
 * TipoArticulo rows and polls the AlertMessage rows of that alert until one appears or about ten
 * seconds pass. The alert service is started in OneTimeSetUp before the session is opened. Only a
 * row whose DescTipo equals a random mark meets the condition, so rows from other tests or earlier
 * runs leave no message for this alert.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Threading;
using System.Xml.Serialization;
using Cyrinex.Expertis.Business.Negocio;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Expertis.TestSupport;
using NUnit.Framework;

namespace Data.Tests
{
    // The engine's entity alerts (088 Alerts): a row saved through a business object is matched
    // on the alert thread against the alert's conditions, and the alert's message goes to its
    // recipient through AlertMsgInsert.
    [TestFixture]
    public class AlertTests
    {
        static readonly Guid TipoArticuloEntity = new Guid("7e000000-0000-0000-0000-000000000001");
        /// <summary>
        /// The table name and alias used in the alerts' FROM, WHERE and message placeholders;
        /// TipoArticuloEntity is their IdEntidad.
        /// </summary>
        const string Table = "tbMaestroTipoArticulo";

        [OneTimeSetUp]
        public void Open()
        {
            // The host starts the alert service before any session exists (HostActivationCall).
            ApplicationService service = new ApplicationService();
            // Started before TestSession.Open, in the order the host uses, so the alert thread is
            // running before any row is saved.
            service.InitTimeAlertsService();
            TestSession.Open();
        }

        [OneTimeTearDown]
        public void Close() { TestSession.Close(); }

        static string Xml<T>(T part)
        {
            using (var writer = new StringWriter())
            {
                // XmlSerializer writes the element object as XML text, the form the alert's filter
                // and composer properties are stored in.
                new XmlSerializer(typeof(T)).Serialize(writer, part);
                return writer.ToString();
            }
        }

        static string AddTipo(TipoArticulo tipos, string description)
        {
            // "A" plus 8 hex digits of a new Guid, a key no earlier run has used.
            string code = "A" + Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper();
            DataTable data = tipos.AddNew();
            DataRow row = data.NewRow();
            row["IDTipo"] = code;
            row["DescTipo"] = description;
            data.Rows.Add(row);
            // The save through the business object is what raises the insert that the alert thread
            // matches.
            tipos.Update(data);
            return code;
        }

        [Test]
        public void AnInsertedRowThatMeetsTheConditionsLeavesTheAlertsMessage()
        {
            // A random 6-character mark makes the condition match only the row this test inserts.
            string mark = "Alerta " + Guid.NewGuid().ToString("N").Substring(0, 6);
            // The condition value carries its own single quotes as a literal; the message
            // placeholder AFTER.table.IDTipo is filled from the field marked IsSelectedAfter in
            // the composer.
            var alert = new Alert
            {
                IdAlert = Guid.NewGuid(),
                Description = "Nuevo tipo de artículo",
                AlertType = (int)AlertType.Message,
                ActionTrigger = (int)AlertTrigger.Insert,
                IdEntidad = TipoArticuloEntity,
                Recipient = "admin",
                FilterFrom = Xml(new AlertFromElement { Tables = new[] { new AlertTableElement { Name = Table, Alias = Table, IsMainEntityTable = true } } }),
                FilterWhere = Xml(new AlertConditionsElement
                {
                    UnionOperator = ConditionUnionOperator.And,
                    Conditions = new[] { new AlertConditionElement { Table = Table, Field = "DescTipo", Operator = "=", Value = "'" + mark + "'" } }
                }),
                MessageText = "Nuevo tipo <%=AFTER." + Table + ".IDTipo%>",
                MessageComposer = Xml(new AlertMessageComposerElement
                {
                    Tables = new[] { new AlertTableElement { Name = Table, Alias = Table, IsMainEntityTable = true, Fields = new[] { new AlertFieldElement { Name = "IDTipo", IsSelectedAfter = true } } } }
                })
            };
            using (TestSession.EnterCall())
            {
                AdminData.SetData(alert, true);
                // The alert is committed before the cache reset so the reload can find it.
                AdminData.CommitTx(true);
            }

            // What the manager does after saving an alert.
            CacheManager cache = new CacheManager();
            // The test relies on this reset for the new alert to be matched; without it the
            // inserts below are checked against the alerts cached before.
            cache.ResetCache(CacheType.Alerts, ServerLocation.LocalHost);

            var tipos = new TipoArticulo();
            string matching = AddTipo(tipos, mark);
            // A second row that fails the condition, to show it leaves no message.
            AddTipo(tipos, "Otro tipo");

            AlertMessage[] messages = new AlertMessage[0];
            // Polls up to 100 times at 100 ms, about 10 seconds, stopping at the first message
            // found.
            for (int wait = 0; wait < 100 && messages.Length == 0; wait++)
            {
                Thread.Sleep(100);
                using (TestSession.EnterCall())
                    messages = AdminData.GetListOf<AlertMessage>(new GuidFilterItem("IdAlert", alert.IdAlert), null, true).ToArray();
            }
            // A further 500 ms wait and read, so a late message from the non-matching row would be
            // counted before the single-message assert.
            Thread.Sleep(500);
            using (TestSession.EnterCall())
                messages = AdminData.GetListOf<AlertMessage>(new GuidFilterItem("IdAlert", alert.IdAlert), null, true).ToArray();

            Assert.AreEqual(1, messages.Length, "one message: only the row that meets the condition");
            Assert.AreEqual("Nuevo tipo " + matching, messages[0].Message);
            // The message's user is the session's user, the one who saved the row.
            Assert.AreEqual(TestSession.Token.UserID, messages[0].IdUsuario);
            // IdRecord holds the inserted row's key among its text.
            StringAssert.Contains(matching, messages[0].IdRecord);
        }

        [Test]
        public void AnInsertedRowLeavesTheMessageOfAnAlertThatShowsTheEntitysPreviousValues()
        {
            // A message that shows the previous value of a field of the entity's own table: an
            // inserted row has none, so its placeholder is left empty.
            string mark = "Alerta " + Guid.NewGuid().ToString("N").Substring(0, 6);
            // Same setup as the test above, but the message also asks for the entity table's
            // DescTipo before the insert.
            var alert = new Alert
            {
                IdAlert = Guid.NewGuid(),
                Description = "Tipo de artículo con su descripción anterior",
                AlertType = (int)AlertType.Message,
                ActionTrigger = (int)AlertTrigger.Insert,
                IdEntidad = TipoArticuloEntity,
                Recipient = "admin",
                FilterFrom = Xml(new AlertFromElement { Tables = new[] { new AlertTableElement { Name = Table, Alias = Table, IsMainEntityTable = true } } }),
                FilterWhere = Xml(new AlertConditionsElement
                {
                    UnionOperator = ConditionUnionOperator.And,
                    Conditions = new[] { new AlertConditionElement { Table = Table, Field = "DescTipo", Operator = "=", Value = "'" + mark + "'" } }
                }),
                MessageText = "Tipo <%=AFTER." + Table + ".IDTipo%>, antes <%=BEFORE." + Table + ".DescTipo%>",
                MessageComposer = Xml(new AlertMessageComposerElement
                {
                    Tables = new[]
                    {
                        new AlertTableElement
                        {
                            // IDTipo is taken after the change and DescTipo before it, matching
                            // the AFTER and BEFORE placeholders in MessageText.
                            Name = Table, Alias = Table, IsMainEntityTable = true,
                            Fields = new[] { new AlertFieldElement { Name = "IDTipo", IsSelectedAfter = true }, new AlertFieldElement { Name = "DescTipo", IsSelectedBefore = true } }
                        }
                    }
                })
            };
            using (TestSession.EnterCall())
            {
                AdminData.SetData(alert, true);
                AdminData.CommitTx(true);
            }
            // Reset after commit so the new alert is used for the insert below.
            new CacheManager().ResetCache(CacheType.Alerts, ServerLocation.LocalHost);

            string matching = AddTipo(new TipoArticulo(), mark);

            AlertMessage[] messages = new AlertMessage[0];
            // Only one row is inserted here, so the first message found is the one asserted on.
            for (int wait = 0; wait < 100 && messages.Length == 0; wait++)
            {
                Thread.Sleep(100);
                using (TestSession.EnterCall())
                    messages = AdminData.GetListOf<AlertMessage>(new GuidFilterItem("IdAlert", alert.IdAlert), null, true).ToArray();
            }

            Assert.AreEqual(1, messages.Length, "the alert's message");
            // The BEFORE placeholder comes out empty, leaving the message ending in "antes ".
            Assert.AreEqual("Tipo " + matching + ", antes ", messages[0].Message);
        }
    }
}
