using System;
using System.Data.Common;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.SqlDAL
{
    /// <summary>
    /// Builds the SELECT sentences for SQL Server. A "top n" written in the first select item is
    /// native SQL Server syntax and stays where it is.
    /// </summary>
    public class SqlSelectBuilder : SelectBuilder
    {
        public override string GenerateSentence()
        {
            string sqlFilter = null;

            if (Filter != null)
            {
                sqlFilter = SqlFilterComposer.Compose(Filter);
            }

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

            if (String.IsNullOrEmpty(sqlFilter))
            {
                return GenerateSelect() + GenerateFrom() + GenerateOrderBy();
            }
            return GenerateSelect() + GenerateFrom() + " where " + sqlFilter + GenerateOrderBy();
        }

        /// <summary>
        /// SqlFilterComposer writes every filter value into the sentence as a literal, so the
        /// sentence carries no parameters to add.
        /// </summary>
        public override void AddParameters(DbParameterCollection parameters)
        {
        }
    }
}
