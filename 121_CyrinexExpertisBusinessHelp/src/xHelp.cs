/*
 * Lists helps and links them to program items. AddHelp either reuses a given help ID or builds a
 * new Help from alias, description and file. It then builds the ProgramItemHelp link through
 * xProgramItemHelp, passes both to General.SetData in one list, and returns the item's refreshed
 * help list. DeshabilitarBienvenida clears IDPrograma on the session user's record.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Business.Help {
    [Transactional()]
    [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
    public class xHelp : System.ContextBoundObject {
        public enum enumHelpType {
            Help,
            eLearning
        }
        public xHelp() {
        }

        /// <summary>
        /// An empty alias adds no filter, so all helps come back sorted by DescHelp; a null alias
        /// throws on Length.
        /// </summary>
        public DataTable GetHelps(string AliasHelp = "") {
            Filter oFilter = new Filter();
            if ((AliasHelp.Length > 0)) {
                oFilter.Add(new StringFilterItem("Alias", AliasHelp));
            }
            return new DataEngine().Filter("xHelp", oFilter, null, "DescHelp ASC", false, true);
        }
        /// <summary>
        /// Each row must hold IDProgramItem and IDHelp as Guid values, because the direct casts
        /// throw on DBNull; the lists returned per row are discarded.
        /// </summary>
        public void AddHelp(DataTable data) {
            DataHelp oDataHelp;
            if (data != null && data.Rows.Count > 0) {
                foreach (DataRow dr in data.Rows) {
                    oDataHelp = new DataHelp((Guid)dr["IDProgramItem"], (Guid)dr["IDHelp"], Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(dr["Orden"]), Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(dr["Type"]));
                    this.AddHelp(oDataHelp);
                }
            }
        }
        /// <summary>
        /// Returns null when IDProgramItem is empty; otherwise it returns the item's help list,
        /// whether or not anything was saved.
        /// </summary>
        public DataTable AddHelp(DataHelp data) {
            Cyrinex.Expertis.Engine.SystemDataObjects.Help ohelp;
            Guid IDHelp = Guid.Empty;
            if (!data.IDProgramItem.Equals(Guid.Empty)) {
                ohelp = null;
                // A new help is built only when both description and file are non-empty; otherwise
                // IDHelp stays empty and nothing is saved.
                if (data.IDHelp.Equals(System.Guid.Empty)) {
                    if (data.DescHelp.Length > 0 && data.FileHelp.Length > 0) {
                        ohelp = AddHelp(data.strAlias, data.DescHelp, data.FileHelp, data.HelpType);
                        if (ohelp != null) {
                            IDHelp = ohelp.IDHelp;
                        }
                    }
                } else {
                    IDHelp = data.IDHelp;
                }
                if (!IDHelp.Equals(Guid.Empty)) {
                    xProgramItemHelp oxProgramItemHelp = new xProgramItemHelp();

                    var oProgramItemHelp = oxProgramItemHelp.ADDProgramItemHelp(data.IDProgramItem, IDHelp, data.Orden, data.NodeType);
                    // Help and link go to SetData together, so the new help is stored in the same
                    // call as the link that refers to its IDHelp.
                    List<Cyrinex.Expertis.Engine.DataObjects.IDataObject> obj = new List<Cyrinex.Expertis.Engine.DataObjects.IDataObject>();
                    obj.Add(ohelp);
                    obj.Add(oProgramItemHelp);
                    General.SetData(obj);
                }
                xProgramItemHelp oxProgramItemHelp1 = new xProgramItemHelp();
                return oxProgramItemHelp1.GetProgramItemHelp(data.IDProgramItem);
            } else {
                return null;
            }
        }
        /// <summary>
        /// Builds an unsaved Help with a fresh GUID; nothing is written until the caller passes it
        /// to General.SetData.
        /// </summary>
        private Cyrinex.Expertis.Engine.SystemDataObjects.Help AddHelp(string strAlias, string DescHelp, string FileHelp, int HelpType) {
            Cyrinex.Expertis.Engine.SystemDataObjects.Help oHelp = new Cyrinex.Expertis.Engine.SystemDataObjects.Help();
            oHelp.IDHelp = System.Guid.NewGuid();
            oHelp.Alias = strAlias;
            oHelp.DescHelp = DescHelp;
            oHelp.FileHelp = FileHelp;
            oHelp.HelpType = HelpType;
            return oHelp;
        }
        /// <summary>
        /// Finds the session user by IDUsuario and clears IDPrograma; if no user matches, nothing
        /// is saved.
        /// </summary>
        public void DeshabilitarBienvenida() {
            var oUser = AdminData.GetListOf<User>(new GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID), null, true).FirstOrDefault();
            if ((oUser != null)) {
                oUser.IDPrograma = null;
                General.SetData(new List<Cyrinex.Expertis.Engine.DataObjects.IDataObject> { oUser });
            }
        }
    }
}
