using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    /// <summary>
    /// Traducciones para las acciones menú. El significado de la traducción viene definido por el campo IDIdioma.
    /// </summary>
    [Serializable]
    [Table("xActionTraslation")]
    public class ActionTraslation : DataObjectBase<ActionTraslation>
    {
        #region Variables locales

        /// <summary>
        /// ID entidad.
        /// </summary>
        protected Guid m_IDAction;

        /// <summary>
        /// ID de la entidad que hace referencia al idioma de la traducción.
        /// </summary>
        protected Guid m_IDIdioma;

        /// <summary>
        /// Traducción de la acción en el idioma correspondiente.
        /// </summary>
        protected string m_Traduccion;

        #endregion

        #region Propiedades

        /// <summary>
        /// ID entidad.
        /// </summary>
        [Column("IDAction", IsPrimaryKey = true)]
        public virtual Guid IDAction
        {
            get { return m_IDAction; }
            set
            {
                // SetOriginal runs before the field changes, so the value kept as original is the
                // one held before this assignment; reversing the two lines would record the new
                // value instead.
                SetOriginal();
                m_IDAction = value;
            }
        }

        /// <summary>
        /// ID de la entidad que hace referencia al idioma de la traducción.
        /// </summary>
        [Column("IDIdioma", IsPrimaryKey = true)]
        public virtual Guid IDIdioma
        {
            get { return m_IDIdioma; }
            set
            {
                // Part of a two-column key with IDAction; changing either one changes which row
                // this record maps to.
                SetOriginal();
                m_IDIdioma = value;
            }
        }

        /// <summary>
        /// Traducción de la acción en el idioma correspondiente.
        /// </summary>
        [Column("Traduccion")]
        public virtual string Traduccion
        {
            get { return m_Traduccion; }
            set
            {
                SetOriginal();
                m_Traduccion = value;
            }
        }
        #endregion

        #region Métodos

        /// <summary>
        /// Copies the fields declared here after base.Clone(); a field added to this class and left
        /// out here keeps its default value in the copy.
        /// </summary>
        public override ActionTraslation Clone()
        {
            ActionTraslation copy = base.Clone();

            // Guid fields are values, and the string is immutable, so the copy shares nothing that
            // either object can change.
            copy.m_IDAction = this.m_IDAction;
            copy.m_IDIdioma = this.m_IDIdioma;
            copy.m_Traduccion = this.m_Traduccion;

            return copy;
        }
        #endregion

    } // class ActionTraslation

} // namespace Cyrinex.Expertis.Engine.SystemDataObjects
