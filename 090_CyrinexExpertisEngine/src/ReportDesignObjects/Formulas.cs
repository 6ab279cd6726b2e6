using System;
using System.Collections;
namespace Cyrinex.Expertis.Engine.ReportDesignObjects
{
    /// <summary>
    /// Representa todas las fórmulas que se aplican a un informe.
    /// </summary>
    [Serializable()]
    public sealed class Formulas :CollectionBase
    {
        /// <summary>
        /// Instances are created only from within this assembly; callers get the collection from
        /// its owning report.
        /// </summary>
        internal Formulas()
        { }

       
        /// <summary>
        /// Devuelve una fórmula basada en su clave.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>       
        public Formula this[string key]
        {
            get
            {
                // A null key is rejected here, but RemoveAt ignores a null key and IndexOf
                // compares it without raising an error.
                if (key == null)
                {
                    throw new Exception("El valor de la clave no puede ser nulo.");
                }
                // Lookup ignores case, so "Total" and "TOTAL" resolve to the same formula.
                int idx = IndexOf(key);

                if (idx >= 0)
                {
                    return (Formula)this.InnerList[idx];
                }
                else //Insertar clave y devolverlo
                {
                    Formula newFormula = new Formula(key);
                    this.InnerList.Add(newFormula);
                    return newFormula;
                }
            }
        }

        
        /// <summary>
        /// Devuelve una fórmula basada en su índice ordinal.
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>      
        public  Formula this[int index]
        {
            get
            {
                try
                {
                    return (Formula)this.InnerList[index];
                }
                catch (IndexOutOfRangeException)
                {
                    throw new Exception("No se reconoce la fórmula con el índice especificado.");
                }
            }
        }
        /// <summary>
        /// Elimina la fórmula con la clave especificada.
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
        /// Identifica si se ha insertado una fórmula.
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
        /// Indica cuál es el índice de la fórmula especificada.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public int IndexOf(string key)
        {
            int result = -1;
            // The loop does not stop at the first match, so with duplicate names the last matching
            // index is returned.
            foreach (Formula info in this.InnerList )
            {
                if (String.Compare(key, info.Name, true) == 0)
                {
                    result = this.InnerList.IndexOf(info);
                }
            }
            return result;
        }
    }
}
