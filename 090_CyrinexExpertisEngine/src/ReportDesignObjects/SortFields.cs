using System;
using System.Collections;


namespace Cyrinex.Expertis.Engine.ReportDesignObjects
{
    /// <summary>
    /// Representa la colección de campos por los que ordenar un informe.
    /// </summary>
    [Serializable()]
    public sealed class SortFields : CollectionBase
    {
        /// <summary>
        /// Instances are created only from within this assembly.
        /// </summary>
        internal SortFields()
        { }
        
        
        /// <summary>
        /// Devuelve un campo por el que ordenar basado en su nombre.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public SortField this[string key]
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
                    return (SortField)this.InnerList[idx];
                }
                else //Insertar clave y devolverlo
                {
                    SortField newField = new SortField(key, SortDirection.Descending);
                    this.InnerList.Add(newField);
                    return newField;
                }
            }
        }

        /// <summary>
        /// Devuelve un campo por el que ordenar basado en su índice.  
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>       
        public  SortField this[int index]
        {
            get
            {
                try
                {
                    return (SortField)this.InnerList[index];
                }
                catch (IndexOutOfRangeException)
                {
                    throw new Exception("No se reconoce la fórmula con el índice especificado.");
                }
            }
        }

        /// <summary>
        /// Elimina un campo por el que ordenar basado en su nombre.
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
        /// Indica si se ha añadido un campo por el que ordenar basado en su nombre.  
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
        /// Indica cuál es el índice de un campo por el que ordenar basado en su nombre.  
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public int IndexOf(string key)
        {
            int result =-1;
            // The comparison ignores case, and with duplicate names the last match is returned.
            foreach (SortField info in this.InnerList)
            {
                if (String.Compare(key, info.Name, true) == 0)
                {
                    result = this.InnerList.IndexOf(info);
                }
            }
            return result;
        }
    }

    /// <summary>
    /// Representa un campo por el que ordenar el informe.
    /// </summary>
    [Serializable()]
    public sealed class SortField
    {
        /// <summary>
        /// The name is fixed after construction, while the direction can be changed later through
        /// SortOrder.
        /// </summary>
        internal SortField(string name, SortDirection sort)
        {
            Name = name;
            SortOrder = sort;
        }

        /// <summary>
        /// Nombre del campo.
        /// </summary>
        public string Name
        {
            get;
            private set;
        }

        /// <summary>
        /// Orden.
        /// </summary>
        public SortDirection SortOrder
        {
            get;
            set;
        }
    }
}
