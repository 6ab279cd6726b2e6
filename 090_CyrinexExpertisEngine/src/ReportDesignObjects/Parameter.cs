using System;
using System.Collections;

namespace Cyrinex.Expertis.Engine.ReportDesignObjects
{
    // Define los parámetros del informe que pueden afectar o controlar la fuente de datos del mismo.

    #region Parameters Collection
    /// <summary>
    /// Representa los parámetros para un informe.
    /// </summary>
    [Serializable()]
    public sealed class Parameters : CollectionBase
    {
        /// <summary>
        /// Instances are created only from within this assembly.
        /// </summary>
        internal Parameters()
        { }


        /// <summary>
        /// Devuelve un parámetro basado en su clave.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>   
        public Parameter this[string key]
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
                    return (Parameter)this.InnerList[idx];
                }
                else
                {
                    Parameter newParameter = new Parameter(key);
                    this.InnerList.Add(newParameter);
                    return newParameter;
                }
            }
        }


        /// <summary>
        /// Devuelve un parámetro basado en su índice ordinal.
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>
        public Parameter this[int index]
        {
            get
            {
                try
                {
                    return (Parameter)this.InnerList[index];
                }
                catch (IndexOutOfRangeException)
                {
                    throw new Exception("No se reconoce el parámetro con el índice especificado.");
                }
            }
        }

        /// <summary>
        /// Elimina un parámetro.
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
        /// Identifica si un parámetro se ha añadido a la colección.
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
        /// Indica el índice de un parámetro en la colección.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public int IndexOf(string key)
        {
            int result = -1;
            // The comparison ignores case. The scan runs to the end, so the last of any duplicate
            // names wins.
            foreach (Parameter info in this.InnerList)
            {
                if (String.Compare(key, info.Name, true) == 0)
                {
                    result = this.InnerList.IndexOf(info);
                }
            }
            return result;
        }

        #endregion
    }

    /// <summary>
    /// Representa un rango de valores.
    /// </summary>
    [Serializable()]
    public struct Range
    {
        public object mStartValue;
        public object mEndValue;

        public Range(object startValue, object endValue)
        {
            mStartValue = startValue;
            mEndValue = endValue;
        }
    }

    /// <summary>
    /// Parámetros del informe.
    /// </summary>
    [Serializable()]
    public sealed class Parameter
    {
        private ArrayList mValues;

        /// <summary>
        /// Values starts empty and never null. The name can only be set here, so renaming means
        /// removing the parameter and adding it again.
        /// </summary>
        internal Parameter(string name)
        {
            Name = name; // Nombre del parámetro.
            mValues = new ArrayList();
        }

        /// <summary>
        /// Nombre del parámetro.
        /// </summary>
        public string Name
        {
            get;
            private set;
        }

        /// <summary>
        /// Valores del parámetro.
        /// </summary>
		public ArrayList Values
        {
            // The same list instance is always returned, so callers add or remove values on it
            // directly.
            get
            {
                return mValues;
            }
        }

        /// <summary>
        /// Mínimo valor del parámetro.
        /// </summary>
		public object MinimumValue{ get; set; }

        /// <summary>
        /// Máximo valor del parámetro.
        /// </summary>
        public object MaximumValue { get; set; }

    
    }
}
