/*
 * Builds the SQL used to evaluate alerts (a row count, selected values, distinct recipients or
 * whole rows over a given source), composing filters through the shared OraFilterComposer. It also
 * flattens a recipients table into unique addresses.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.OraDAL;

internal class OraAlerts
{
    /// <summary>
    /// where is required here and in the values query, since composing a null filter throws; the
    /// recipient and row queries below omit Where instead.
    /// </summary>
    internal static string TranslateAlertFilterToQuery(IFilter where, string from)
    {
        return "Select Count(*) From " + from + " Where (" + OraFilterComposer.Compose(where) + ") ";
    }

    internal static string TranslateAlertValuesToQuery(string from, string select, IFilter where)
    {
        return "Select " + select + " From " + from + " Where " + OraFilterComposer.Compose(where);
    }

    internal static string TranslateAlertRecipientsToQuery(string from, string select, IFilter where)
    {
        string sqlSelect = "Select Distinct " + select + " From " + from;
        if (where != null)
        {
            sqlSelect += " Where " + OraFilterComposer.Compose(where);
        }
        return sqlSelect;
    }

    internal static string TranslateAlertToQuery(string from, IFilter where)
    {
        string sqlSelect = "Select * From " + from;
        if (where != null)
        {
            sqlSelect += " Where " + OraFilterComposer.Compose(where);
        }
        return sqlSelect;
    }

    /// <summary>
    /// Extracts the unique emails from the given <see cref="DataTable"/> of valid email addresses.
    /// </summary>
    public static string[] ProcessEmailRecipients(DataTable emailsTable)
    {
        // Reads every cell of every row in order and keeps the first occurrence of each text under
        // exact, case-sensitive comparison; a DBNull cell becomes an empty string.
        List<string> emails = new List<string>(emailsTable.Rows.Count);

        string address;
        foreach (DataRow row in emailsTable.Rows)
        {
            foreach (object addressObj in row.ItemArray)
            {
                address = addressObj.ToString();
                if (!emails.Contains(address))
                {
                    emails.Add(address);
                }
            }
        }

        return emails.ToArray();
    }
}
