using System;
using System.Collections;

namespace Cyrinex.Expertis.Engine.ReportDesignObjects
{
    #region Subreports Collection

    /// <summary>
    /// Representa la colección de subinformes.
    /// </summary>
    [Serializable()]
    public sealed class Subreports : CollectionBase
    {
        private ReportData mParentReport;

        /// <summary>
        /// The parent report is stored so that every subreport created by the string indexer shares
        /// it.
        /// </summary>
        internal Subreports(ReportData parentReport)
        {
            mParentReport = parentReport;
        }

        /// <summary>
        /// Devuelve un subinforme basado en su nombre.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public Subreport this[string key]
        {
            get
            {
                // A null key is rejected here, while RemoveAt silently ignores it.
                if (key == null)
                {
                    throw new Exception("El valor de la clave no puede ser nulo.");
                }

                int idx = IndexOf(key);
                if (idx >= 0)
                {
                    return (Subreport)this.InnerList[idx];
                }
                else //Insertar clave y devolverlo
                {
                    Subreport newSubreport = new Subreport(key, mParentReport);
                    this.InnerList.Add(newSubreport);
                    return newSubreport;
                }
            }
        }

      
        /// <summary>
        /// Devuelve un subinforme basado en su índice en la colección.
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>      
        public Subreport this[int index]
        {
            get
            {
                try
                {
                    return (Subreport)this.InnerList[index];
                }
                catch (IndexOutOfRangeException)
                {
                    throw new Exception("El índice está fuera de rango en la colección de subinformes.");
                }
            }
        }

        /// <summary>
        /// Elimina un subinforme basado en su nombre.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public void RemoveAt(string key)
        {
            if (key != null)
            {
                int idx = IndexOf(key);

                if (idx >= 0)
                {
                    this.InnerList.RemoveAt(idx);

                }
            }
        }


        /// <summary>
        /// Identifica si se ha añadido un subinforme basado en su nombre.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>        
        public bool ContainsKey(string key)
        {
            int idx = IndexOf(key);
            if (idx >= 0)
                return true;
            else
                return false;
        }

        /// <summary>
        /// Devuelve el índice de un subinforme basado en su nombre.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public int IndexOf(string key)
        {
            int result =-1;
            // The comparison ignores case, and with duplicate names the last match is returned.
            foreach (Subreport info in this.InnerList )
            {
                if (String.Compare(key, info.Name, true) == 0)
                {
                    result =this.InnerList.IndexOf(info);
                }
            }
            return result;
        }
    }

    #endregion

    /// <summary>
    /// Representa un subinforme de la colección de subinformes de un informe.
    /// </summary>
    [Serializable()]
    public sealed class Subreport : ReportBase
    {
        /// <summary>
        /// The base class receives the parent's Alias, so a subreport always carries the same alias
        /// as its report. parentReport must not be null.
        /// </summary>
        internal Subreport(string name, ReportData parentReport) : base(parentReport.Alias)
        {
            ParentReport = parentReport;
            Name = name;
        }

        internal ReportData ParentReport
        {
            get;
            private set;
        }

        /// <summary>
        /// El nombre del subinforme.
        /// </summary>
        public string Name
        {
            get;
            private set;
        }
    }

}
