/*
 * Describes one action read from a data row and runs it by delegation. The DataRow constructor
 * copies the IDAction, Traduccion, Assembly, Class and GroupIndex columns and reads Imagen and
 * LastWriteTimeUtc only when they are not null. Execute loads the assembly named by AssemblyName
 * through Global.LoadAssembly, creates ClassName from it and forwards the same three arguments to
 * that instance.
 */
using System;
using System.Data;

namespace Cyrinex.Expertis.Engine {
    /// <summary>
    /// Descripción breve de ActionInfo.
    /// </summary>
    [Serializable]
    public class ActionInfo : ActionBase, IAction {
        #region Constructor
        public ActionInfo() {
        }

        /// <summary>
        /// The direct casts expect each non-optional column to be present and of the cast type; a
        /// DBNull in any of them makes the cast throw.
        /// </summary>
        public ActionInfo(DataRow data) {
            this.IDAction = (System.Guid)data["IDAction"];
            this.ActionName = (string)data["Traduccion"];
            if (!data.IsNull("Imagen"))
                this.ImageName = (string)data["Imagen"];
            this.AssemblyName = (string)data["Assembly"];
            this.ClassName = (string)data["Class"];
            if (!data.IsNull("LastWriteTimeUtc"))
                this.LastWriteTimeUtc = (DateTime)data["LastWriteTimeUtc"];
            this.GroupIndex = (int)data["GroupIndex"];
        }
        #endregion

        #region Campos
        public string ImageName;
        public string AssemblyName;
        public string ClassName;
        public DateTime? LastWriteTimeUtc;
        public int GroupIndex;
        #endregion


        #region Miembros de IAction
        public void Execute(string entityName, Guid programID, DataTable record) {
            System.Reflection.Assembly assembly = Cyrinex.Expertis.Engine.Global.LoadAssembly(this.AssemblyName);
            // The class name is matched ignoring case; a type that is not found or does not
            // implement IAction leaves action null, so the next call throws.
            IAction action = assembly.CreateInstance(this.ClassName, true) as IAction;
            action.Execute(entityName, programID, record);
        }
        #endregion
    }
}
