/*
 * Maps one row of table xProgram keyed on the IDPrograma Guid, a column name that the layout,
 * favorite, last-used and report objects here also carry. The other nine columns are strings,
 * except for the integer Tipo. Each setter calls SetOriginal before changing its field. Clone
 * copies all ten fields directly onto the base.Clone result, bypassing the setters.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
    [Serializable()]
    [Table("xProgram")]
    public class Program : DataObjectBase<Program>
    {
        protected Guid m_IDPrograma;
        protected string m_Alias;
        protected string m_Caption;
        protected string m_FormCaption;
        protected string m_Imagen;
        /// <summary>
        /// Tipo is a plain int with no range check in this class.
        /// </summary>
        protected int m_Tipo;
        /// <summary>
        /// Assembly, Class, Url and Domain are stored as given; nothing here checks that they agree
        /// with each other or with Tipo.
        /// </summary>
        protected string m_Assembly;
        protected string m_Class;
        protected string m_Url;
        protected string m_Domain;
        /// <summary>
        /// IDPrograma is the sole key column, so it alone identifies a row in xProgram.
        /// </summary>
        [Column("IDPrograma", IsPrimaryKey = true)]
        public virtual Guid IDPrograma
        {
            get { return m_IDPrograma; }
            set { SetOriginal(); m_IDPrograma = value; }
        }
        [Column("Alias")]
        public virtual string Alias
        {
            get { return m_Alias; }
            set { SetOriginal(); m_Alias = value; }
        }
        [Column("Caption")]
        public virtual string Caption
        {
            get { return m_Caption; }
            set { SetOriginal(); m_Caption = value; }
        }
        [Column("FormCaption")]
        public virtual string FormCaption
        {
            get { return m_FormCaption; }
            set { SetOriginal(); m_FormCaption = value; }
        }
        [Column("Imagen")]
        public virtual string Imagen
        {
            get { return m_Imagen; }
            set { SetOriginal(); m_Imagen = value; }
        }
        [Column("Tipo")]
        public virtual int Tipo
        {
            get { return m_Tipo; }
            set { SetOriginal(); m_Tipo = value; }
        }
        [Column("Assembly")]
        public virtual string Assembly
        {
            get { return m_Assembly; }
            set { SetOriginal(); m_Assembly = value; }
        }
        [Column("Class")]
        public virtual string Class
        {
            get { return m_Class; }
            set { SetOriginal(); m_Class = value; }
        }
        [Column("Url")]
        public virtual string Url
        {
            get { return m_Url; }
            set { SetOriginal(); m_Url = value; }
        }
        [Column("Domain")]
        public virtual string Domain
        {
            get { return m_Domain; }
            set { SetOriginal(); m_Domain = value; }
        }
        // Methods
        public override Program Clone()
        {
            Program dataObject;
            // The copy starts from base.Clone, and the fields below are then assigned directly, so
            // no SetOriginal call is made for the copy here.
            dataObject = base.Clone();
            dataObject.m_IDPrograma = m_IDPrograma;
            dataObject.m_Alias = m_Alias;
            dataObject.m_Caption = m_Caption;
            dataObject.m_FormCaption = m_FormCaption;
            dataObject.m_Imagen = m_Imagen;
            dataObject.m_Tipo = m_Tipo;
            dataObject.m_Assembly = m_Assembly;
            dataObject.m_Class = m_Class;
            dataObject.m_Url = m_Url;
            dataObject.m_Domain = m_Domain;
            return dataObject;
        }
    }
}
