/*
 * Checks alert rules, either on a schedule or against the rows of a changed DataTable, and runs
 * each alert whose conditions hold by sending an email or storing an internal message.
 * TestTimedAlerts and TestEntityAlerts pick the rules, and ComposeConditions turns each rule's
 * conditions into a ConditionResult. That result is either settled in memory (true or false) or
 * left as a filter for the database to evaluate together with the record's key filter. RunAlert
 * then builds the text with GetMessage and the recipients with GetRecipients before delivering.
 * Rows are wrapped in MatchedRow, which returns the NotExists sentinel instead of throwing when a
 * row version is missing. One AlertExtensionArgs object carries schema, key filter and record key
 * from the matching step to the extension hooks and delivery.
 */
#region

using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Linq;
using System.Net.Mail;
using System.Text;
using System.Text.RegularExpressions;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

#endregion

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
    /// <summary>
    /// The class keeps no fields of its own. Per-row data travels in MatchedRow and
    /// AlertExtensionArgs, and the target connection and token are set on AdminData before the
    /// queries that depend on them.
    /// </summary>
    [Transactional]
    internal class AlertContext : ContextBoundObject
    {
        /// <summary>
        /// Entry point for scheduled alerts. It loads the time-triggered rules for the current
        /// minute and converts each to its business form before testing it. Errors inside a single
        /// database run are logged further down, but anything thrown by the conversion or outside
        /// that inner try ends the loop for the remaining alerts.
        /// </summary>
        public void TestTimedAlerts()
        {
            var timedAlerts = GetTimedAlerts();
            foreach (var alert in timedAlerts)
            {
                Global.WriteToEventLog(EventLogEntryType.Information, "Procesando alerta {0}", alert.Description);
                var businessAlert = AlertService.AlertToBusiness(alert);
                TestTimedAlert(businessAlert);
            }
        }

        /// <summary>
        /// Selects alerts whose trigger is Time and whose scheduled minute equals the current
        /// minute of day; the &amp; operator between the two filter items requires both to match.
        /// </summary>
        private List<Alert> GetTimedAlerts()
        {
            var t = DateTime.Now;
            // The minute of day ranges from 0 to 1439, e.g. 14:30 gives 870. Rules only fire when
            // this matches exactly, so a run that skips a minute misses those rules. The hour and
            // the minute come from a single read of the clock.
            var minuteOfDay = (t.Hour * 60) + t.Minute;

            var filter =
                new NumberFilterItem("ActionTrigger", (int)AlertTrigger.Time) &
                new NumberFilterItem("ExecuteAtMinuteOfDay", minuteOfDay);

            return AdminData.GetListOf<Alert>(filter, null);
        }

        /// <summary>
        /// A null Database means the rule applies to every database. In that case the loop writes
        /// each database id into alert.Database before testing, so after the loop the object keeps
        /// the last id listed.
        /// </summary>
        private void TestTimedAlert(AlertBusiness alert)
        {
            if (alert.Database == null)
            {
                var databases = AdminData.GetListOf<DataBase>();
                foreach (var database in databases)
                {
                    alert.Database = database.IDBasedatos;
                    TestTimedAlertDatabase(alert);
                }
            }
            else
            {
                TestTimedAlertDatabase(alert);
            }

            // The execute time is updated once per alert whether or not any row matched, because
            // failures inside TestTimedAlertDatabase are caught there.
            AdminData.AlertExecuteTimeUpdate(alert.Id);
        }

        /// <summary>
        /// Runs one timed alert against one database. The connection must be switched first,
        /// because the condition, extension and match queries that follow all go through AdminData.
        /// Any exception, including the ArgumentException for a condition without table or field,
        /// is logged with the alert description and does not stop other databases.
        /// </summary>
        private void TestTimedAlertDatabase(AlertBusiness alert)
        {
            try
            {
                AdminData.SetCurrentConnection(alert.Database.Value);
                // No entity table, row or before-data is passed. Conditions with BEFORE, CHANGED
                // or NOTCHANGED therefore get NotExists as their left value and resolve to false,
                // while plain conditions become filters on the condition's string value; for
                // example T.F > '5' becomes the filter T.F > "5".
                var conditionResult = ComposeConditions(alert.FilterConditions, null, null, null);
                // A settled false result skips both the extension rows and the table match for
                // this database.
                if (conditionResult.IsFalse)
                {
                    return;
                }

                var alertExtensionArgs = new AlertExtensionArgs
                {
                    Alert = alert,
                    Trigger = AlertTrigger.Time,
                    DatabaseID = alert.Database.Value
                };

                // The extension's own matches run even when the conditions produced no filter, and
                // they share the same args object as the table match below.
                if (alert.AlertExtension != null)
                {
                    var matched = alert.AlertExtension.TimedMatches(alertExtensionArgs);
                    if (matched != null && matched.Rows.Count > 0)
                    {
                        RunAlerts(alert, matched, alertExtensionArgs);
                    }
                }

                var from = AlertService.SerializeFrom(alert.FilterTables, alert.FilterTablesMany);
                // The tables are queried only when a filter exists. A result that is true without
                // any filter leaves only the extension path to produce rows.
                if (!(conditionResult.Filter is null))
                {
                    var matched = MatchAlert(from, conditionResult.Filter);
                    if (matched != null && matched.Rows.Count > 0)
                    {
                        RunAlerts(alert, matched, alertExtensionArgs);
                    }
                }
            }
            catch (Exception ex)
            {
                Global.WriteToEventLog(ex, "Error al procesar la alerta {0}", alert.Description);
            }
        }

        private DataTable MatchAlert(string from, IFilter filter)
        {
            return AdminData.MatchAlert(from, filter);
        }

        /// <summary>
        /// Runs the alert for every row of the matched table. The schema is fetched once from the
        /// alert's entity table. For each row the key filter and record-key string are rewritten on
        /// the shared args object, so extension code invoked by RunAlert always sees the values of
        /// the row being processed.
        /// </summary>
        private void RunAlerts(AlertBusiness alert, DataTable matched, AlertExtensionArgs alertExtensionArgs)
        {
            alertExtensionArgs.Schema = AdminData.GetApplicationTableSchema(alert.EntityTableName);

            var rows = matched.DefaultView;
            foreach (DataRowView rowView in rows)
            {
                var matchedRow = new MatchedRow(rowView);

                alertExtensionArgs.KeyFilter = GetKeyFilter(alertExtensionArgs.Schema, matchedRow);
                alertExtensionArgs.RecordKey = GetOldRecordKeyData(alertExtensionArgs.Schema, matchedRow);

                RunAlert(alert, matchedRow, alertExtensionArgs);
            }
        }

        /// <summary>
        /// Entry point for data-change alerts. It returns early when there is no data or the entity
        /// is unknown. It then keeps cached alerts for this entity whose trigger flags overlap the
        /// event (for example, event Update against an alert set to Insert|Update gives a nonzero
        /// &amp;) and whose database is either unset or equal to the event's database.
        /// </summary>
        public void TestEntityAlerts(AlertTaskData alertTaskData)
        {
            if (alertTaskData.Data == null)
            {
                return;
            }

            var entityInfo = AdminData.GetEntityInfo(alertTaskData.Entity);
            if (entityInfo == null)
            {
                return;
            }

            var alerts = AlertService.AlertCache
                                     .Where(
                                         alert => alert.IdEntidad == entityInfo.EntityID &&
                                                  (alertTaskData.Trigger & (AlertTrigger)alert.ActionTrigger) != 0 &&
                                                  (alert.IdBaseDatos == null || alert.IdBaseDatos == alertTaskData.Database))
                                     .ToList();

            if (alerts.Count <= 0)
            {
                return;
            }

            // The token is set once, before any alert runs, so all AdminData calls made while
            // testing these alerts use it.
            AdminData.SetContextTokenInfo(alertTaskData.TokenInfo);

            foreach (var alert in alerts)
            {
                // Each alert has its own try, so one failing alert is logged with its database and
                // the rest still run.
                try
                {
                    TestEntityAlert(entityInfo.Table, alert, alertTaskData);
                }
                catch (Exception ex)
                {
                    Global.WriteToEventLog(ex, "Error al procesar la alerta {0} en la base de datos {1}", alert.Description, alertTaskData.Database);
                }
            }
        }

        /// <summary>
        ///     Obtiene las condiciones que son del tipo %BEFORE%, o CHANGED% o NOTCHANGED%, para poder utilizar el valor anterior que tenian en la modificacion
        /// </summary>
        private IList<AlertConditionElement> GetConditionsBeforeFields(AlertConditionsElement conditionsElement)
        {
            // Returns null when there are no conditions; PreprocessQueryBefore treats a null list
            // as "no extra condition fields".
            if (conditionsElement != null && conditionsElement.Conditions != null)
            {
                return conditionsElement.Conditions
                                        .Where(condition => condition.TemporalModifier == "<%BEFORE%>" ||
                                                            condition.TemporalModifier == "<%CHANGED%>" ||
                                                            condition.TemporalModifier == "<%NOTCHANGED%>")
                                        .ToList();
            }

            return null;
        }

        /// <summary>
        ///     Ejecuta las alertas de entidad
        /// </summary>
        /// <param name="entityTable">Nombre de la tabla</param>
        /// <param name="alert">Alerta</param>
        /// <param name="alertTaskData">Datos del evento</param>
        private void TestEntityAlert(string entityTable, Alert alert, AlertTaskData alertTaskData)
        {
            // Tests one alert against every row affected by the event. The DataView's
            // RowStateFilter keeps only Added rows for Insert, modified rows for Update and
            // Deleted rows for Delete. Any other trigger value leaves the view's default row
            // filter in place. Deleted rows have no Current version, so MatchedRow lookups on them
            // return NotExists and key values fall back to the Original version.
            var businessAlert = AlertService.AlertToBusiness(alert);
            var matched = new DataView(alertTaskData.Data);
            switch (alertTaskData.Trigger)
            {
                case AlertTrigger.Insert:
                    matched.RowStateFilter = DataViewRowState.Added;
                    break;
                case AlertTrigger.Update:
                    matched.RowStateFilter = DataViewRowState.ModifiedCurrent;
                    break;
                case AlertTrigger.Delete:
                    matched.RowStateFilter = DataViewRowState.Deleted;
                    break;
            }

            // The schema, the before-condition list and the row count are computed once, outside
            // the per-row loop.
            var schemaObject = AdminData.GetApplicationTableSchema(entityTable);
            IList<AlertConditionElement> conditionsBeforeFields = GetConditionsBeforeFields(businessAlert.FilterConditions);
            var rowsCount = matched.Count;
            for (var i = 0; i < rowsCount; i++)
            {
                var rowView = matched[i];
                var matchedRow = new MatchedRow(rowView);

                // Gets, in one query, the original values of related tables that the conditions or
                // before-fields need, linked through the row's original key values; a null result
                // leaves beforeValues null and such conditions resolve to false.
                QueryParts? qoParts = PreprocessQueryBefore(businessAlert.FilterTables, matchedRow, null, conditionsBeforeFields);

                DataTable beforeValues = null;
                if (qoParts != null)
                {
                    beforeValues = AdminData.GetAlertValues(qoParts.Value.From, qoParts.Value.Select, qoParts.Value.Where);
                }

                var recordKeyFilter = GetKeyFilter(schemaObject, matchedRow);

                // Se comprueban las condiciones, por si alguna no se cumple, pasar a la tabla sin datos
                var conditionResult = ComposeConditions(businessAlert.FilterConditions, entityTable, matchedRow, beforeValues);
                if (conditionResult.IsFalse)
                {
                    continue;
                }

                var from = AlertService.SerializeFrom(businessAlert.FilterTables, businessAlert.FilterTablesMany);

                // Unlike the timed path, this args object is built per row and also carries the
                // row view and the token.
                var alertExtensionArgs = new AlertExtensionArgs
                {
                    Alert = businessAlert,
                    RecordKey = GetOldRecordKeyData(schemaObject, matchedRow),
                    DatabaseID = alertTaskData.Database,
                    KeyFilter = recordKeyFilter,
                    Match = rowView,
                    Trigger = alertTaskData.Trigger,
                    Schema = schemaObject,
                    TokenInfo = alertTaskData.TokenInfo
                };

                // An extension can veto a row after the stored conditions have passed or remained
                // open.
                if (businessAlert.AlertExtension != null &&
                    !businessAlert.AlertExtension.MatchesCondition(alertExtensionArgs))
                {
                    continue;
                }

                // A settled true result skips the database; otherwise ProcessConditions checks the
                // pending filter restricted to this record. Execute time is updated once for each
                // row that fires.
                if (conditionResult.IsTrue || ProcessConditions(conditionResult.Filter, from, recordKeyFilter))
                {
                    RunAlert(businessAlert, matchedRow, alertExtensionArgs);
                    AdminData.AlertExecuteTimeUpdate(businessAlert.Id);
                }
            }
        }

        /// <summary>
        /// The extension action always runs first. Alerts of type Email are mailed and every other
        /// type is stored as an internal message.
        /// </summary>
        private void RunAlert(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            if (alert.AlertExtension != null)
            {
                alert.AlertExtension.ExecuteAction(alertExtensionArgs);
            }

            if (alert.AlertType == AlertType.Email)
            {
                RunEmailAlert(alert, matchedRow, alertExtensionArgs);
            }
            else
            {
                RunMsgAlert(alert, matchedRow, alertExtensionArgs);
            }
        }

        /// <summary>
        /// The subject is the fixed prefix followed by the alert description. Recipients are
        /// filtered to valid addresses before sending.
        /// </summary>
        private void RunEmailAlert(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            var message = GetMessage(alert, matchedRow, alertExtensionArgs);
            var recipients = GetEmailRecipients(alert, matchedRow, alertExtensionArgs);
            var subject = $"Servicio de alertas: {alert.Description}";
            SendAlertMail(subject, message, recipients);
        }

        /// <summary>
        /// Stores the message for the collected user recipients along with an XML record key, so
        /// the stored message can point back to the record that raised it.
        /// </summary>
        private void RunMsgAlert(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            var recordKeyXml = GetRecordKeyDataXml(alertExtensionArgs.Schema, matchedRow);
            var message = GetMessage(alert, matchedRow, alertExtensionArgs);
            var recipients = GetUserRecipients(alert, matchedRow, alertExtensionArgs);

            AdminData.InsertNewAlertMessage(message, recipients, alert.Id, recordKeyXml, alertExtensionArgs.DatabaseID);
        }

        /// <summary>
        /// A non-empty message from the extension replaces the stored template. A null or empty one
        /// falls back to filling in the template's placeholders.
        /// </summary>
        private string GetMessage(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            if (alert.AlertExtension != null)
            {
                var message = alert.AlertExtension.Message(alertExtensionArgs);
                if (!string.IsNullOrEmpty(message))
                {
                    return message;
                }
            }

            return ProcessMessage(alert.MessageComposer, alert.MessageText, alertExtensionArgs.KeyFilter, matchedRow, alertExtensionArgs.Trigger);
        }

        /// <summary>
        /// Builds one key element for each primary-key column. For example, table Orders with key
        /// Id = 7 gives &lt;RecordKey&gt;&lt;key table='Orders'
        /// column='Id'&gt;&lt;![CDATA[7]]&gt;&lt;/key&gt;&lt;/RecordKey&gt;. For a deleted row the
        /// current value is NotExists, whose ToString returns null, so the CDATA section is empty.
        /// </summary>
        private string GetRecordKeyDataXml(TableSchema schema, MatchedRow matchedRow)
        {
            var buffer = new StringBuilder();
            buffer.Append("<RecordKey>");
            foreach (var column in schema.PrimaryKey)
            {
                buffer.AppendFormat("<key table='{0}' column='{1}'><![CDATA[{2}]]></key>", schema.TableName, column.ColumnName, matchedRow[column.ColumnName]);
            }

            buffer.Append("</RecordKey>");

            return buffer.ToString();
        }

        /// <summary>
        /// Keeps only strings that match the address pattern, then removes exact duplicates. String
        /// equality is case-sensitive, so addresses that differ only in case are both kept.
        /// </summary>
        private string[] GetEmailRecipients(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            var recipients = GetRecipients(alert, matchedRow, alertExtensionArgs);
            return Array.FindAll(recipients, ValidateEmail).Distinct().ToArray();
        }

        /// <summary>
        /// Keeps every non-empty recipient and removes only exact duplicates, with no address
        /// check.
        /// </summary>
        private string[] GetUserRecipients(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            var recipients = GetRecipients(alert, matchedRow, alertExtensionArgs);
            return recipients.Distinct().ToArray();
        }

        /// <summary>
        /// Collects recipients from up to five sources in this order: the fixed list, a
        /// current-values query and an original-values query on the recipient tables, original
        /// values of the entity row itself, and the extension. Duplicates are kept here because
        /// both callers remove them, and the final step drops null or empty entries, such as DBNull
        /// values that became empty strings.
        /// </summary>
        private string[] GetRecipients(AlertBusiness alert, MatchedRow matchedRow, AlertExtensionArgs alertExtensionArgs)
        {
            var allRecipients = new List<string>();

            // Destinatarios
            if (alert.Recipients != null && alert.Recipients.Count() > 0)
            {
                allRecipients.AddRange(alert.Recipients);
            }

            // Tablas de destinatarios
            if (alert.RecipientTables != null)
            {
                // Recipient conditions are checked against the row without before-data, so
                // temporal conditions on other tables resolve to false.
                var conditionResult = ComposeConditions(alert.RecipientConditions, alert.EntityTableName, matchedRow, null);

                // A settled false result skips every table-based source; the fixed list and
                // extension recipients are still added.
                if (conditionResult.IsTrue || conditionResult.Filter != null)
                {
                    // Despues de
                    var recipientsAfter = PreprocessQueryAfter(alert.RecipientTables, alert.RecipientTablesMany);
                    if (recipientsAfter != null)
                    {
                        // The record's key filter is added only when the entity table appears
                        // among the recipient tables by alias. Otherwise the query is limited only
                        // by the condition filter, or by nothing at all when neither applies.
                        var usersMain = alert.RecipientTables.Any(table => table.Alias == alert.EntityTableName);
                        Filter currentRecordConditions = null;
                        if (usersMain && alertExtensionArgs.KeyFilter != null)
                        {
                            // The filter starts as null and is built with &=, the same way
                            // ProcessConditions builds its filter.
                            currentRecordConditions &= alertExtensionArgs.KeyFilter;
                        }

                        if (conditionResult.Filter != null)
                        {
                            currentRecordConditions &= conditionResult.Filter;
                        }

                        var adicionalRecipients = AdminData.GetAlertRecipients(recipientsAfter.Value.From, recipientsAfter.Value.Select, currentRecordConditions);
                        if (adicionalRecipients != null)
                        {
                            allRecipients.AddRange(adicionalRecipients);
                        }
                    }

                    // Antes de
                    var recipientsBefore = PreprocessQueryBefore(alert.RecipientTables, matchedRow, conditionResult.Filter);
                    if (recipientsBefore != null)
                    {
                        var adicionalRecipients = AdminData.GetAlertRecipients(recipientsBefore.Value.From, recipientsBefore.Value.Select, recipientsBefore.Value.Where);
                        if (adicionalRecipients != null)
                        {
                            allRecipients.AddRange(adicionalRecipients);
                        }
                    }

                    var adicional3Recipients = GetAlertRecipientsOriginalValues(alert, matchedRow);
                    if (adicional3Recipients != null)
                    {
                        allRecipients.AddRange(adicional3Recipients);
                    }
                }
            }

            // Destinatarios de la extension
            if (alert.AlertExtension != null)
            {
                var extensionRecipients = alert.AlertExtension.Recipients(alertExtensionArgs);
                if (extensionRecipients != null)
                {
                    allRecipients.AddRange(extensionRecipients);
                }
            }

            return allRecipients.Where(s => !string.IsNullOrEmpty(s)).ToArray();
        }

        /// <summary>
        /// Reads original values of the main-table fields marked as selected-before. Rows without
        /// an Original version, such as newly added ones, return null. Null column values become
        /// empty strings that GetRecipients later drops.
        /// </summary>
        private string[] GetAlertRecipientsOriginalValues(AlertBusiness alert, MatchedRow matchedRow)
        {
            if (!matchedRow.Row.HasVersion(DataRowVersion.Original))
            {
                return null;
            }

            var recipients = alert.RecipientTables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                  .Where(c => c.table.IsMainEntityTable && c.field.IsSelectedBefore)
                                  .Select(c => matchedRow[c.field.Name, DataRowVersion.Original].ToString());

            return recipients.ToArray();
        }

        private bool ValidateEmail(string email)
        {
            if (email == null)
            {
                return false;
            }

            var regex = new Regex(@"^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase);
            return regex.IsMatch(email);
        }

        /// <summary>
        /// Sends one message addressed to all recipients joined into a single comma-separated To
        /// value, which MailAddressCollection.Add splits into separate addresses. With no
        /// recipients nothing is sent. With no configured mail server the message is built but
        /// never sent.
        /// </summary>
        private void SendAlertMail(string subject, string message, string[] recipients)
        {
            if (recipients == null || recipients.Count() == 0)
            {
                return;
            }

            try
            {
                using (var mailMessage = new MailMessage())
                {
                    var appConfig = AdminData.GetAppConfig();

                    mailMessage.To.Add(string.Join(", ", recipients));
                    // An invalid or empty sender address throws here. That exception is not an
                    // SmtpException, so it is rethrown by the catch below.
                    mailMessage.From = new MailAddress(appConfig.AlertEmailFrom);
                    mailMessage.Subject = subject;
                    mailMessage.IsBodyHtml = true;
                    const string body = @"<body style=""font-family:'Microsoft Sans Serif'; font-size:10pt"">
<p>{0}</p>
</body>";
                    // The text is HTML-encoded before CRLFs are turned into paragraph breaks, so
                    // markup inside the message is shown literally; for example "A<B\r\nC" becomes
                    // <p>A&lt;B</p><p>C</p>.
                    mailMessage.Body = string.Format(body, System.Net.WebUtility.HtmlEncode(message).Replace("\r\n", "</p><p>"));

                    // Port 0 means unset and is replaced with 25, the standard SMTP port. The
                    // change is written onto the loaded config object.
                    if (appConfig.MailServerPort == 0)
                    {
                        appConfig.MailServerPort = 25;
                    }

                    if (!string.IsNullOrEmpty(appConfig.MailServer))
                    {
                        using (var smtp = new SmtpClient(appConfig.MailServer, appConfig.MailServerPort))
                        {
                            // Credentials are set only when a user name is configured; otherwise
                            // the client keeps its default.
                            if (!string.IsNullOrEmpty(appConfig.MailServerUser))
                            {
                                smtp.Credentials = new System.Net.NetworkCredential(appConfig.MailServerUser, appConfig.MailServerPassword);
                            }

                            smtp.EnableSsl = appConfig.MailServerSSL;
                            smtp.Send(mailMessage);
                        }
                    }
                }
            }
            catch (Exception smtpException)
            {
                // El paquete de correo, devolvia esta exception cuando ocurria algun problema, pero si era posible enviar el correo, ignorar el error
                if (!(smtpException is SmtpException))
                {
                    throw;
                }
            }
        }

        /// <summary>
        /// Produces the column alias used both when building generated selects and when reading
        /// their results back; for example Orders and Total give Orders__Total. Both sides must use
        /// this same form.
        /// </summary>
        private string GetFieldAlias(string tableAlias, string field)
        {
            return tableAlias + "__" + field;
        }

        /// <summary>
        /// Fills &lt;%=AFTER.alias.field%&gt; and &lt;%=BEFORE.alias.field%&gt; placeholders.
        /// Related tables take after-values from a fresh query by the record key (skipped on
        /// Delete) and before-values from a query on the original link values (skipped on Insert).
        /// Main-table values come from the row itself. A null or empty template returns an empty
        /// string, and placeholders with no configured field stay in the text unchanged.
        /// </summary>
        private string ProcessMessage(AlertMessageComposerElement alertMsg, string message, IFilter keyFilter, MatchedRow matchedRow, AlertTrigger trigger)
        {
            if (string.IsNullOrEmpty(message))
            {
                return string.Empty;
            }

            if (alertMsg.Tables != null)
            {
                // Despues de
                DataRow afterRowValues = null;
                if (trigger != AlertTrigger.Delete)
                {
                    // No tablesMany are passed, so only the alert's message tables are joined.
                    var recipientsAfter = PreprocessQueryAfter(alertMsg.Tables, null);
                    if (recipientsAfter != null)
                    {
                        var afterValues = AdminData.GetAlertValues(recipientsAfter.Value.From, recipientsAfter.Value.Select, keyFilter);
                        // Only the first returned row is used for the after-values.
                        if (afterValues.Rows.Count != 0)
                        {
                            afterRowValues = afterValues.Rows[0];
                        }
                    }
                }

                // Antes de
                QueryParts? recipientsBefore = null;
                if (trigger != AlertTrigger.Insert)
                {
                    recipientsBefore = PreprocessQueryBefore(alertMsg.Tables, matchedRow, null);
                }

                DataRow beforeRowValues = null;
                if (recipientsBefore != null)
                {
                    var beforeValues = AdminData.GetAlertValues(recipientsBefore.Value.From, recipientsBefore.Value.Select, recipientsBefore.Value.Where);
                    if (beforeValues.Rows.Count != 0)
                    {
                        beforeRowValues = beforeValues.Rows[0];
                    }
                }

                // Reemplaza mensaje con despues de
                if (afterRowValues != null)
                {
                    // Fields of related tables marked selected-after are filled from the query row
                    // through their generated aliases.
                    var afterFields = alertMsg.Tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                              .Where(c => !c.table.IsMainEntityTable && c.field.IsSelectedAfter)
                                              .Select(c => new {c.table.Alias, c.field.Name});

                    foreach (var afterField in afterFields)
                    {
                        if (trigger == AlertTrigger.Delete)
                        {
                            message = message.Replace($"<%=AFTER.{afterField.Alias}.{afterField.Name}%>", null);
                        }
                        else
                        {
                            message = message.Replace($"<%=AFTER.{afterField.Alias}.{afterField.Name}%>", Format(afterRowValues[GetFieldAlias(afterField.Alias, afterField.Name)]));
                        }
                    }
                }

                // Reemplaza mensaje con antes de
                if (beforeRowValues != null)
                {
                    // Fields of related tables marked selected-before are filled from the
                    // original-values query row.
                    var beforeFields = alertMsg.Tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                               .Where(c => !c.table.IsMainEntityTable && c.field.IsSelectedBefore)
                                               .Select(c => new {c.table.Alias, c.field.Name});

                    foreach (var beforeField in beforeFields)
                    {
                        if (trigger == AlertTrigger.Insert)
                        {
                            message = message.Replace($"<%=BEFORE.{beforeField.Alias}.{beforeField.Name}%>", null);
                        }
                        else
                        {
                            message = message.Replace($"<%=BEFORE.{beforeField.Alias}.{beforeField.Name}%>", Format(beforeRowValues[GetFieldAlias(beforeField.Alias, beforeField.Name)]));
                        }
                    }
                }

                // Reemplaza mensaje con despues del main
                var afterMainFields = alertMsg.Tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                              .Where(c => c.table.IsMainEntityTable && c.field.IsSelectedAfter)
                                              .Select(c => new {c.table.Alias, c.field.Name});

                foreach (var afterField in afterMainFields)
                {
                    message = message.Replace($"<%=AFTER.{afterField.Alias}.{afterField.Name}%>", Format(matchedRow[afterField.Name]));
                }

                // Reemplaza mensaje con antes del main
                var beforeMainFields = alertMsg.Tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                               .Where(c => c.table.IsMainEntityTable && c.field.IsSelectedBefore)
                                               .Select(c => new {c.table.Alias, c.field.Name});

                foreach (var beforeField in beforeMainFields)
                {
                    message = message.Replace($"<%=BEFORE.{beforeField.Alias}.{beforeField.Name}%>", Format(matchedRow[beforeField.Name, DataRowVersion.Original]));
                }
            }

            return message;
        }

        /// <summary>
        /// Builds a select list of "alias.field alias__field" entries for every field marked
        /// selected-after, for example "O.Total O__Total". It returns null when the main tables
        /// have none, even if tablesMany do. Entries from tablesMany are merged with Union, which
        /// also drops duplicates. The joined tables come from SerializeFrom, and Where is left
        /// unset for the caller to supply.
        /// </summary>
        private QueryParts? PreprocessQueryAfter(AlertTableElement[] tables, AlertTableElement[] tablesMany)
        {
            var originalFields = tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                       .Where(c => c.field.IsSelectedAfter)
                                       .Select(c => c.table.Alias + "." + c.field.Name + " " + GetFieldAlias(c.table.Alias, c.field.Name));

            if (originalFields.Count() == 0)
            {
                return null;
            }

            // This second projection is built from tablesMany, and the Union removes any duplicate
            // entries it yields.
            if (tablesMany != null)
            {
                var originalFieldsMany = tablesMany.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                               .Where(c => c.field.IsSelectedAfter)
                                               .Select(c => c.table.Alias + "." + c.field.Name + " " + GetFieldAlias(c.table.Alias, c.field.Name));

                originalFields = originalFields.Union(originalFieldsMany);
            }

            var from = AlertService.SerializeFrom(tables, tablesMany);

            return new QueryParts
            {
                Select = string.Join(",", originalFields.ToArray()),
                From = from
            };
        }

        /// <summary>
        /// Builds a query for original values of related tables. It needs at least two tables,
        /// treats tables[1] as the link back to the entity row, and joins every table after the
        /// first. The select list holds related before-fields plus condition fields whose table
        /// differs from the main table's name. Null is returned when there is nothing to select, no
        /// join can be built, or any link value is missing.
        /// </summary>
        private QueryParts? PreprocessQueryBefore(AlertTableElement[] tables, MatchedRow matchedRow, IFilter conditionsFilter, IList<AlertConditionElement> conditionsBeforeFields = null)
        {
            if (tables == null || tables.Length <= 1)
            {
                return null;
            }

            var originalFields = new List<string>();

            var originalMiscFields = tables.SelectMany(table => Utils.EmptyIfNull(table.Fields), (table, field) => new {table, field})
                                           .Where(c => !c.table.IsMainEntityTable && c.field.IsSelectedBefore)
                                           .Select(c => c.table.Alias + "." + c.field.Name + " " + GetFieldAlias(c.table.Alias, c.field.Name));

            originalFields.AddRange(originalMiscFields);

            if (conditionsBeforeFields != null)
            {
                // Condition fields on the main table are excluded because GetConditionLeftValue
                // reads those directly from the row.
                var mainTable = tables.Where(t => t.IsMainEntityTable).Select(t => t.Name).FirstOrDefault();
                var originalConditionFields = conditionsBeforeFields.Where(cField => cField.Table != mainTable)
                                                                    .Select(cField => cField.Table + "." + cField.Field + " " + GetFieldAlias(cField.Table, cField.Field));
                originalFields.AddRange(originalConditionFields);
            }

            if (originalFields.Count() == 0)
            {
                return null;
            }

            var from = AlertService.SerializeFrom(tables.Skip(1).ToArray(), null);
            if (from == null)
            {
                return null;
            }

            var mainTableAlertElement = tables[1];
            Filter backwardRelation = null;

            // LinkFields and ForeignLinkFields are read at the same index, so they must be
            // parallel arrays. For example LinkFields ["Id"], ForeignLinkFields ["CustomerId"] and
            // an original CustomerId of 12 give the filter C.Id = 12 for alias C.
            for (var linkField = 0; linkField < mainTableAlertElement.LinkFields.Length; linkField++)
            {
                var fieldName = mainTableAlertElement.LinkFields[linkField];
                var foreignFieldName = mainTableAlertElement.ForeignLinkFields[linkField];
                var nameFinal = mainTableAlertElement.Alias + "." + fieldName;

                var foreignFieldValue = matchedRow[foreignFieldName, DataRowVersion.Original];

                // A missing Original version, as on an added row, or a DBNull link value means no
                // related record can be found.
                if (foreignFieldValue == NotExists.Value || foreignFieldValue == DBNull.Value)
                {
                    return null;
                }

                backwardRelation &= new FilterItem(nameFinal, foreignFieldValue);
            }

            var ret = new QueryParts
            {
                Select = string.Join(", ", originalFields.ToArray()),
                From = from,
                Where = backwardRelation & conditionsFilter
            };

            return ret;
        }

        /// <summary>
        /// Renders a value for message text. Null and DBNull print as "Null", booleans use the
        /// Spanish words in the code, and dates print day first with minutes and no seconds.
        /// Numbers go through double using the current culture, so the decimal 12.50 prints as
        /// 12.5. NotExists falls through to its ToString, which returns null.
        /// </summary>
        private string Format(object value)
        {
            if (value == null || value == DBNull.Value)
            {
                return "Null";
            }

            var valType = value.GetType();
            switch (valType.Name)
            {
                case "String":
                    return value.ToString();
                case "Int16":
                case "Int32":
                case "Int64":
                case "Decimal":
                case "Double":
                    return double.Parse(value.ToString()).ToString("G");
                case "Guid":
                    return value.ToString();
                case "Boolean":
                    return Convert.ToBoolean(value) ? "Verdadero" : "Falso";
                case "DateTime":
                    // Uses the 24-hour hour format, so 14:30 prints as 14:30.
                    return ((DateTime)value).ToString("dd/MM/yyyy HH:mm");
                default:
                    return value.ToString();
            }
        }

        /// <summary>
        /// Combines the record's key filter with the pending condition filter and lets the database
        /// decide over the given tables whether the alert should fire for this row.
        /// </summary>
        private bool ProcessConditions(IFilter filter, string tables, IFilter keyFilter)
        {
            Filter realFilter = null;
            realFilter &= keyFilter;
            realFilter &= filter;

            return AdminData.AlertFilterExecute(realFilter, tables);
        }

        /// <summary>
        /// Builds a textual key such as Orders.Id='7' and Orders.Line='2'. KeyValue falls back to
        /// original values, so deleted rows still yield their key. A table with no primary-key
        /// columns gives an empty string.
        /// </summary>
        private string GetOldRecordKeyData(TableSchema schema, MatchedRow matchedRow)
        {
            var buffer = "";
            foreach (var column in schema.PrimaryKey)
            {
                if (!string.IsNullOrEmpty(buffer))
                {
                    buffer += " and ";
                }

                buffer += schema.TableName + "." + column.ColumnName + "='" + matchedRow.KeyValue(column.ColumnName) + "'";
            }

            return buffer;
        }

        /// <summary>
        /// Unlike the null start used elsewhere, this filter starts as an empty Filter and ANDs one
        /// equality for each primary-key column, using the same current-or-original fallback as
        /// GetOldRecordKeyData.
        /// </summary>
        private IFilter GetKeyFilter(TableSchema schema, MatchedRow matchedRow)
        {
            var keyFilter = new Filter();
            foreach (var column in schema.PrimaryKey)
            {
                keyFilter &= new FilterItem(schema.TableName + "." + column.ColumnName, matchedRow.KeyValue(column.ColumnName));
            }

            return keyFilter;
        }

        /// <summary>
        /// Three states: Result true, Result false, or Result null with a Filter that still has to
        /// be checked in the database. In the third state both IsTrue and IsFalse are false.
        /// </summary>
        private struct ConditionResult
        {
            public bool? Result;
            public IFilter Filter;

            public bool IsTrue => Result.HasValue && Result.Value;
            public bool IsFalse => Result.HasValue && !Result.Value;
        }

        /// <summary>
        /// Evaluates one condition. A missing table or field throws, and a missing left or right
        /// value settles the condition as false. BEFORE is compared in memory. CHANGED and
        /// NOTCHANGED become a filter comparing the column's current database value with the
        /// original one. For example, CHANGED on Status with original "A" becomes Status &lt;&gt;
        /// "A", which holds only if the value changed. Plain conditions become a filter on the
        /// parsed right value.
        /// </summary>
        private ConditionResult ComposeAlertCondition(AlertConditionElement cond, string tablaEntidad, MatchedRow matchedRow, DataTable resultBefore)
        {
            if (!NotIsNull(cond.Table) || !NotIsNull(cond.Field))
            {
                throw new ArgumentException("Consulta mal construida");
            }

            var ret = new ConditionResult();

            var leftValue = GetConditionLeftValue(cond, tablaEntidad, matchedRow, resultBefore);
            var rightValue = GetConditionRightValue(cond, tablaEntidad, matchedRow, leftValue);

            if (leftValue == NotExists.Value || rightValue == NotExists.Value)
            {
                ret.Result = false;
            }
            else if (cond.TemporalModifier == "<%BEFORE%>")
            {
                ret.Result = Operate(leftValue, rightValue, cond.Operator);
            }
            else if (cond.TemporalModifier == "<%CHANGED%>" || cond.TemporalModifier == "<%NOTCHANGED%>")
            {
                // Este caso es muy parecido al anterior, pero en vez de generar un TRUE o FALSE, genero un FILTRO
                ret.Filter = BuildConditionFilterItem(cond, leftValue);
            }
            else
            {
                ret.Filter = BuildConditionFilterItem(cond, rightValue);
            }

            return ret;
        }

        /// <summary>
        /// A DBNull comparison value becomes an IS NULL test. The flag is true only for Equal, so
        /// "&lt;&gt; &lt;%NULL%&gt;" and every other operator pass false.
        /// </summary>
        private IFilter BuildConditionFilterItem(AlertConditionElement cond, object valueForFilter)
        {
            var realCondition = GetFilterOperator(cond);
            if (valueForFilter is DBNull)
            {
                return new IsNullFilterItem(ComposeField(cond), realCondition == FilterOperator.Equal);
            }

            return new FilterItem(ComposeField(cond), realCondition, valueForFilter);
        }

        /// <summary>
        ///     Obtiene el valor del operando izquierda de la condicion
        /// </summary>
        private object GetConditionLeftValue(AlertConditionElement cond, string tablaEntidad, MatchedRow matchedRow, DataTable resultBefore)
        {
            object leftValue = null;
            if (cond.Table == tablaEntidad)
            {
                if (cond.TemporalModifier == "<%BEFORE%>" ||
                    cond.TemporalModifier == "<%CHANGED%>" ||
                    cond.TemporalModifier == "<%NOTCHANGED%>")
                {
                    leftValue = matchedRow[cond.Field, DataRowVersion.Original];
                }
                else
                {
                    leftValue = matchedRow[cond.Field];
                }
            }
            else
            {
                if (cond.TemporalModifier == "<%BEFORE%>" ||
                    cond.TemporalModifier == "<%CHANGED%>" ||
                    cond.TemporalModifier == "<%NOTCHANGED%>")
                {
                    leftValue = QueryBeforeValue(resultBefore, cond.Table, cond.Field);
                }
            }

            return leftValue;
        }

        /// <summary>
        ///     Obtiene el valor del operando derecha de la condicion
        /// </summary>
        private object GetConditionRightValue(AlertConditionElement cond, string tablaEntidad, MatchedRow matchedRow, object leftValue)
        {
            object rightValue = null;

            // En caso de columnas CHANGED o NOTCHANGED, tendremos que obtener de la query, los valores de la columna en la que estamos, de tipo after,
            // es decir, sin los cambios de la actualizacion, ya que mas adelante compararemos contra unas filas, que si tienen los cambios
            // y el filtro por el modificador de Chnaged, pues seria cambios, contra registros sin cambios ... por tanto la primera parte del filtro no tendria sentido
            // por tanto, generamos otro filtro para comprobar EN LA QUERY SOBRE CAMBIOS, que las filas traidas si estan los valores distintos
            if (cond.Table == tablaEntidad)
            {
                if (cond.TemporalModifier == "<%CHANGED%>" || cond.TemporalModifier == "<%NOTCHANGED%>")
                {
                    rightValue = matchedRow[cond.Field];
                }
            }

            if (rightValue == null)
            {
                rightValue = GetConditionRightValue(cond.Value, leftValue);
            }

            return rightValue;
        }

        /// <summary>
        ///     Obtiene una condicion de valor derecho de una condicion, comparada con un valor de tipoHint
        ///     Ejemplo, si typeHintObject == hora y la condicion es <%NOW%>, devolvera un String cuyo valor sera la hora actual.
        ///     Como si la condicional es <%TODAY%> con typeHintObject = Fecha. devolvera la fecha del dia en una cadena.
        ///     Como si la condicion es una cadena ('texto') con typeHintObject = int .... hara la transformacion (texto)
        ///     De esta forma ... se consigue siempre devolver una clase del mismo tipo que el que se comparara.
        /// </summary>
        /// <param name="conditionValue">Valor leido de la condicion</param>
        /// <param name="typeHintObject">Objeto que se comparara con el resultado</param>
        /// <returns></returns>
        private object GetConditionRightValue(string conditionValue, object typeHintObject)
        {
            if (conditionValue == null)
            {
                return null;
            }

            string stringValue;

            switch (conditionValue.ToUpper())
            {
                case "<%TODAY%>":
                    return DateTime.Today;

                case "<%NOW%>":
                    return DateTime.Now;

                case "<%NULL%>":
                    return DBNull.Value;

                case "<%TRUE%>":
                    return true;

                case "<%FALSE%>":
                    return false;

                default:
                    stringValue = conditionValue.Trim().Trim('\'');
                    break;
            }

            // With no usable hint (null, NotExists or DBNull) the trimmed string is returned as
            // is.
            return typeHintObject == null || typeHintObject == NotExists.Value ||
                   typeHintObject == DBNull.Value
                ? stringValue
                : Convert.ChangeType(stringValue, typeHintObject.GetType());
        }

        /// <summary>
        /// CHANGED maps to NotEqual and NOTCHANGED to Equal whatever operator is stored. Otherwise
        /// the operator text is mapped directly, and any unrecognised text becomes Equal.
        /// </summary>
        private FilterOperator GetFilterOperator(AlertConditionElement cond)
        {
            switch (cond.TemporalModifier)
            {
                case "<%CHANGED%>":
                    return FilterOperator.NotEqual;

                case "<%NOTCHANGED%>":
                    return FilterOperator.Equal;
            }

            switch (cond.Operator)
            {
                case ">":
                    return FilterOperator.GreaterThan;

                case "<":
                    return FilterOperator.LessThan;

                case ">=":
                    return FilterOperator.GreaterThanOrEqual;

                case "<=":
                    return FilterOperator.LessThanOrEqual;

                case "=":
                    return FilterOperator.Equal;

                case "<>":
                    return FilterOperator.NotEqual;

                default:
                    return FilterOperator.Equal;
            }
        }

        /// <summary>
        /// Compares the row's original and current values in memory; areEquals true returns whether
        /// they match, false whether they differ.
        /// </summary>
        private bool ProcessChangedCondition(AlertConditionElement cond, MatchedRow matchedRow, bool areEquals)
        {
            var beforeValue = matchedRow[cond.Field, DataRowVersion.Original];
            var afterValue = matchedRow[cond.Field];

            return areEquals ? Global.AreEquals(beforeValue, afterValue) : !Global.AreEquals(beforeValue, afterValue);
        }

        /// <summary>
        /// Only the first row of the before-query is read. When there is no data, NotExists is
        /// returned, which makes the condition false.
        /// </summary>
        private object QueryBeforeValue(DataTable resultBefore, string tableAlias, string field)
        {
            if (resultBefore != null && resultBefore.Rows.Count > 0)
            {
                return resultBefore.Rows[0][GetFieldAlias(tableAlias, field)];
            }

            return NotExists.Value;
        }

        private string ComposeField(string table, string field)
        {
            return table + "." + field;
        }

        private string ComposeField(AlertConditionElement condition)
        {
            return condition.Table + "." + condition.Field;
        }

        /// <summary>
        /// True only for a non-null, non-empty string.
        /// </summary>
        private bool NotIsNull(string value)
        {
            return !string.IsNullOrEmpty(value);
        }

        /// <summary>
        /// Folds all conditions with the union operator. Settled results are combined with &amp; or
        /// |, and filters are chained with &amp;= or |=. With And, a true result plus filters gives
        /// a pending filter and false settles false. With Or, any true settles true, and all false
        /// plus filters gives a pending filter. For example And over [BEFORE true, plain F] returns
        /// Filter F.
        /// </summary>
        private ConditionResult ComposeConditions(AlertConditionsElement cond, string tablaEntidad, MatchedRow matchedRow, DataTable resultBefore)
        {
            var ret = new ConditionResult();

            if (cond == null || cond.Conditions == null || cond.Conditions.Length == 0)
            {
                ret.Result = true; // Si la colección de items es vacía, se retorna verdad.
            }
            else
            {
                Filter filters = null;
                // The start value is the identity of the operator: true for And, false for Or.
                var result = cond.UnionOperator == ConditionUnionOperator.And;

                foreach (var alertCond in cond.Conditions)
                {
                    // Itera sobre la colección de condiciones.
                    var conditionResult = ComposeAlertCondition(alertCond, tablaEntidad, matchedRow, resultBefore);
                    if (conditionResult.Result.HasValue)
                    {
                        if (cond.UnionOperator == ConditionUnionOperator.And)
                        {
                            result &= conditionResult.Result.Value;
                        }
                        else
                        {
                            result |= conditionResult.Result.Value;
                        }
                    }
                    else if (conditionResult.Filter != null)
                    {
                        if (cond.UnionOperator == ConditionUnionOperator.And)
                        {
                            filters &= conditionResult.Filter;
                        }
                        else
                        {
                            filters |= conditionResult.Filter;
                        }
                    }
                }

                if (cond.UnionOperator == ConditionUnionOperator.And)
                {
                    if (result && filters != null)
                    {
                        ret.Filter = filters;
                    }
                    else
                    {
                        ret.Result = result;
                    }
                }
                else
                {
                    if (!result && filters != null)
                    {
                        ret.Filter = filters;
                    }
                    else
                    {
                        ret.Result = result;
                    }
                }
            }

            return ret;
        }

        /// <summary>
        /// Compares two values in memory. If either is null or DBNull, "=" tests equality and every
        /// other operator tests difference, so "&gt;" then behaves like "&lt;&gt;". Otherwise op2
        /// is converted to op1's type, for example 5 against "3" becomes 5 against 3 and "&gt;"
        /// gives true. Strings compare without regard to case, and an unknown operator returns
        /// true.
        /// </summary>
        private bool Operate(object op1, object op2, string op)
        {
            op = op.Trim();
            if (op1 == null || op2 == null || op1 == DBNull.Value || op2 == DBNull.Value)
            {
                return op == "=" ? Global.AreEquals(op1, op2) : Global.AreDifferents(op1, op2);
            }

            var type = op1.GetType();
            var result = 0;
            if (op2 != null && op2.GetType() != type)
            {
                op2 = Convert.ChangeType(op2, type);
            }

            if (op1 is string)
            {
                result = string.Compare((string)op1, (string)op2, true);
            }
            else
            {
                var comparable = op1 as IComparable;
                if (comparable == null)
                {
                    // Values that do not implement IComparable cannot be ordered and raise
                    // InvalidOperationException.
                    throw new InvalidOperationException("El tipo " + type.Name + " no es comparable.");
                }

                result = comparable.CompareTo(op2);
            }

            switch (op)
            {
                case ">":
                    return result > 0;
                case "<":
                    return result < 0;
                case ">=":
                    return result >= 0;
                case "<=":
                    return result <= 0;
                case "<>":
                    return result != 0;
                case "=":
                    return result == 0;
                default:
                    return true;
            }
        }

        /// <summary>
        /// Singleton sentinel meaning "this value or row version does not exist". It is compared by
        /// reference and kept apart from null and DBNull, which are real column values. ToString
        /// returns null, so formatting it yields empty or removed text.
        /// </summary>
        private class NotExists
        {
            private NotExists()
            {
            }

            public override string ToString()
            {
                return null;
            }

            public static NotExists Value => _value;

            private static readonly NotExists _value = new NotExists();
        }

        /// <summary>
        /// Wraps a row so that reading a version the row lacks, such as Current of a deleted row or
        /// Original of an added one, returns NotExists instead of throwing; an unknown column name
        /// still throws.
        /// </summary>
        private class MatchedRow
        {
            private readonly DataRow _row;
            private readonly DataRowView _rowView;

            public MatchedRow(DataRowView rowView)
            {
                _row = rowView.Row;
                _rowView = rowView;
            }

            public object this[string columName, DataRowVersion version]
            {
                get
                {
                    if (_row.HasVersion(version))
                    {
                        return _row[columName, version];
                    }

                    return NotExists.Value;
                }
            }

            public object this[string columName]
            {
                get
                {
                    if (_row.HasVersion(DataRowVersion.Current))
                    {
                        return _row[columName];
                    }

                    return NotExists.Value;
                }
            }

            /// <summary>
            /// Prefers the current value and falls back to the original, so deleted rows still give
            /// their key values.
            /// </summary>
            public object KeyValue(string columName)
            {
                if (_row.HasVersion(DataRowVersion.Current))
                {
                    return _row[columName];
                }

                return _row[columName, DataRowVersion.Original];
            }

            public DataRow Row => _row;

            public DataRowView RowView => _rowView;
        }

        /// <summary>
        /// Pieces of a generated query. Select is a comma-separated list of "alias.field
        /// alias__field" entries, From comes from SerializeFrom, and Where is left null by
        /// PreprocessQueryAfter.
        /// </summary>
        private struct QueryParts
        {
            public string Select;
            public string From;
            public IFilter Where;
        }
    }
}
