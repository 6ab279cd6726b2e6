/*
 * Builds Oracle SELECT text from the base builder's fields, filter, raw string filter and
 * ordering. A TOP n clause on the first select field is cut out, the statement is built, and the
 * result is wrapped in an outer select limited by ROWNUM. GenerateSentence edits the first entry
 * of mcolSelectFields for the duration of the build and puts it back afterwards.
 */
using System;
using System.Data.Common;
using System.Data.OleDb;
using System.Text.RegularExpressions;
using Oracle.DataAccess.Client;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.OraDAL.Properties;

namespace Cyrinex.Expertis.Engine.OraDAL
{
    /// <summary>
    /// Esta clase se encarga de crear un select que opera con los datos
    /// de ORACLE.
    /// </summary>
    public class OraSelectBuilder : SelectBuilder
    {
        private const string _oracleTopClause = "ROWNUM";
        /// <summary>
        /// Matches top n or top (n), and needs whitespace or a closing parenthesis after the
        /// digits: "top 5 Campo" and "TOP(5)Campo" match, but a bare "top 5" at the end of the
        /// field does not.
        /// </summary>
        private const string _selectTopClauseRegExString = @"(\btop(\s*\(\s*|\s+)(?<numElems>[0-9]+)(\s*\)\s*|\s+))";
        private static Regex _selectTopClauseRegEx = new Regex(_selectTopClauseRegExString, RegexOptions.Compiled | RegexOptions.IgnoreCase);
        private const string _selectTopClauseRegExGroupName = "numElems";

        /// <summary>
        /// Este método se encarga de generar el select de ORACLE.
        /// </summary>
        /// <returns></returns>
        public override string GenerateSentence()
        {
            // Saved before GetTopFilter strips the TOP text, so the field can be restored and a
            // later call finds the TOP clause again.
            string originalFirstField = mcolSelectFields.Count > 0 ? mcolSelectFields[0] : null;
            IFilter topFilter = GetTopFilter();
            string sqlFilter = null;

            if (Filter != null)
            {
                sqlFilter = Filter.Compose(new OraFilterComposer());
            }

            // StringFilter is raw SQL joined after the composed filter with and.
            if (!String.IsNullOrEmpty(StringFilter))
            {
                if (String.IsNullOrEmpty(sqlFilter))
                {
                    sqlFilter = StringFilter;
                }
                else
                {
                    sqlFilter = sqlFilter + " and " + StringFilter;
                }
            }

            string strSelect = null;
            if (String.IsNullOrEmpty(sqlFilter))
            {
                strSelect = GenerateSelect() + GenerateFrom() + GenerateOrderBy();
            }
            else
            {
                strSelect = GenerateSelect() + GenerateFrom() + " where " + sqlFilter + GenerateOrderBy();
            }

            // Oracle assigns ROWNUM before ORDER BY, so the limit goes on an outer query to apply
            // it after sorting. A first field "top 10 Id" ends as select * from (<inner
            // statement>) where ROWNUM <= 10.
            if (topFilter != null)
            {
                mcolSelectFields[0] = originalFirstField;
                strSelect = "select * from (" + strSelect + ") where " + topFilter.Compose(new OraFilterComposer());
            }

            return strSelect;
        }

        private IFilter GetTopFilter()
        {
            IFilter topFilter = null;
            if (mcolSelectFields.Count > 0)
            {
                Match match = _selectTopClauseRegEx.Match(mcolSelectFields[0]);
                if (match.Success)
                {
                    string topClauseValue = match.Groups[_selectTopClauseRegExGroupName].Value;
                    //quitar el texto que corresponde a la TOP clause del primer campo de la sentencia Select
                    mcolSelectFields[0] = mcolSelectFields[0].Replace(match.Value, String.Empty);
                    topFilter = new NumberFilterItem(_oracleTopClause, FilterOperator.LessThanOrEqual, topClauseValue);
                }
            }
            return topFilter;
        }

        /// <summary>
        /// Each field gets NULLS FIRST, the leading comma is dropped, and the whole clause has
        /// brackets turned into quotes and is upper-cased: [Fecha] desc, Nombre gives ORDER BY
        /// "FECHA" DESC NULLS FIRST ,NOMBRE NULLS FIRST. With no fields it returns null, which
        /// string concatenation treats as empty.
        /// </summary>
        protected override string GenerateOrderBy()
        {
            string strOrderBy = null;

            foreach (string field in this.mcolOrderByFields)
            {
                strOrderBy += "," + field + " NULLS FIRST ";
            }

            if (strOrderBy == null)
            {
                strOrderBy = null;
            }
            else
            {
                strOrderBy = " order by " + strOrderBy.Substring(",".Length);
            }

            if (strOrderBy != null)
            {
                strOrderBy = strOrderBy.Replace("[", "\"").Replace("]", "\"").ToUpperInvariant();
            }

            return strOrderBy;
        }

        /// <summary>
        /// ORACLE no tiene esta opción
        /// </summary>
        /// <param name="parameters"></param>
        public override void AddParameters(DbParameterCollection parameters)
        {
        }
    } //end class
} //end namespace
