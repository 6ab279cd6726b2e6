/*
 * Builds SQL Server query text for alerts by joining the caller's from and select strings with the
 * clause that SqlFilterComposer.Compose writes for the filter. The count and values queries always
 * append a Where clause, while the recipients and full-row queries append one only when a filter
 * is given. A result table can also be flattened into its distinct cell values.
 */
using System.Collections.Generic;
using System.Data;

namespace Cyrinex.Expertis.Engine.SqlDAL
{
    /// <summary>
    /// Turns the alert criteria (from, select and filter) into SQL Server queries.
    /// </summary>
    internal static class SqlAlerts
    {
        internal static string TranslateAlertFilterToQuery(IFilter where, string from)
        {
            // The parentheses keep the composed filter a single condition, and the query returns
            // one row holding the match count.
            return "Select Count(*) From " + from + " Where (" + SqlFilterComposer.Compose(where) + ") ";
        }

        internal static string TranslateAlertValuesToQuery(string from, string select, IFilter where)
        {
            return "Select " + select + " From " + from + " Where " + SqlFilterComposer.Compose(where);
        }

        internal static string TranslateAlertRecipientsToQuery(string from, string select, IFilter where)
        {
            // Distinct drops duplicate rows before they reach the client.
            string sqlSelect = "Select Distinct " + select + " From " + from;
            if (where != null)
            {
                sqlSelect += " Where " + SqlFilterComposer.Compose(where);
            }
            return sqlSelect;
        }

        internal static string TranslateAlertToQuery(string from, IFilter where)
        {
            string sqlSelect = "Select * From " + from;
            if (where != null)
            {
                sqlSelect += " Where " + SqlFilterComposer.Compose(where);
            }
            return sqlSelect;
        }

        /// <summary>
        /// Extracts the unique emails from the given <see cref="DataTable"/> of valid email addresses.
        /// </summary>
        internal static string[] ProcessEmailRecipients(DataTable emailsTable)
        {
            // Every cell of every row is read, not just the first column. For example, rows (a, b)
            // and (b, c) give a, b, c in first-seen order.
            List<string> emails = new List<string>(emailsTable.Rows.Count);

            foreach (DataRow row in emailsTable.Rows)
            {
                foreach (object addressObj in row.ItemArray)
                {
                    string address = addressObj.ToString();
                    if (!emails.Contains(address))
                    {
                        emails.Add(address);
                    }
                }
            }

            return emails.ToArray();
        }
    }
}
