/*
 * Base for building a SELECT statement from a list of fields, a table or subquery, and a list of
 * ORDER BY fields; subclasses produce the full sentence and its parameters. The protected helpers
 * return the select, from and order by fragments, each starting with its keyword, and the last two
 * with a leading space, so a subclass can concatenate them around its filter.
 */
using System;
using System.Collections.Specialized;
using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL
{
    public abstract class SelectBuilder
    {
        protected string mstrTableView;
        protected StringCollection mcolSelectFields;
        protected StringCollection mcolOrderByFields;
        private IFilter mObjFilter;

        public abstract string GenerateSentence();
        public abstract void AddParameters(DbParameterCollection parameters);

        public SelectBuilder()
        {
            mcolSelectFields = new StringCollection();
            mcolOrderByFields = new StringCollection();
        }

        public void AddSelectItem(string fieldName)
        {
            mcolSelectFields.Add(fieldName);
        }

        public void AddMultipleSelectItems(string fieldNames)
        {
            // Splitting does not trim, so "a, b" adds "a" and " b", and duplicate fields are kept.
            foreach (string field in fieldNames.Split(','))
            {
                mcolSelectFields.Add(field);
            }
        }

        protected string GenerateSelect()
        {
            string select = null;
            foreach (string field in mcolSelectFields)
            {
                // Each field gets a leading comma, and the first comma is then cut off: fields "a"
                // and "b" give ",a,b" and then "select a,b"; with no fields the result is "select
                // *".
                select = select + "," + field;
            }
            if (select == null)
            {
                select = "select *";
            }
            else
            {
                select = "select " + select.Substring(",".Length);
            }
            return select;
        }

        public string TableView
        {
            get { return mstrTableView; }
            set { mstrTableView = value; }
        }

        protected string GenerateFrom()
        {
            // TableView must be set before this runs. A value that starts with "select " after any
            // leading whitespace, in any case, is wrapped as a derived table, so "SELECT x FROM t"
            // gives " from (SELECT x FROM t) As SubSelect".
            if (mstrTableView.TrimStart().StartsWith("select ", StringComparison.InvariantCultureIgnoreCase))
            {
                return " from (" + mstrTableView + ") As SubSelect";
            }
            return " from " + mstrTableView;
        }

        public IFilter Filter
        {
            get { return mObjFilter; }
            set { mObjFilter = value; }
        }

        public string StringFilter { get; set; }

        public void AddOrderByItem(string fieldName)
        {
            mcolOrderByFields.Add(fieldName);
        }

        public void AddMultipleOrderByItems(string fieldNames)
        {
            foreach (string field in fieldNames.Split(','))
            {
                mcolOrderByFields.Add(field);
            }
        }

        protected virtual string GenerateOrderBy()
        {
            string orderBy = null;
            foreach (string field in mcolOrderByFields)
            {
                orderBy = orderBy + "," + field;
            }
            if (orderBy != null)
            {
                // With no order fields the method returns null, which string concatenation treats
                // as empty.
                orderBy = " order by " + orderBy.Substring(",".Length);
            }
            return orderBy;
        }
    }
}
