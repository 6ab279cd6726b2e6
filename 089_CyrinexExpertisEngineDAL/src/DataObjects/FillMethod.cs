/*
 * Declares a callback type that builds one object from a DbDataReader.
 */
using System.Data.Common;

namespace Cyrinex.Expertis.Engine.DAL.DataObjects
{
	internal delegate object FillMethod(DbDataReader reader);
}
