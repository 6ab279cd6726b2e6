/*
 * Carries the values for one help link. Either it holds a program item paired with an existing
 * help ID, or it holds the alias, description, file and type of a help still to be created; each
 * case also has an order and a node type.
 */
using System;
namespace Cyrinex.Expertis.Business.Help {
    [global::System.Serializable()]
    [Microsoft.VisualBasic.CompilerServices.OptionTextAttribute()]
    public class DataHelp {

        public System.Guid IDProgramItem;

        public System.Guid IDHelp;

        public int NodeType;

        public string strAlias = string.Empty;

        public string DescHelp = string.Empty;

        public string FileHelp = string.Empty;

        public int HelpType;

        public int Orden = 0;

        /// <summary>
        /// Used when the help already exists; the text fields stay empty, so xHelp.AddHelp links
        /// IDHelp directly.
        /// </summary>
        public DataHelp(System.Guid IDProgramItem, System.Guid IDHelp, int Orden, int NodeType) {
            this.IDProgramItem = IDProgramItem;
            this.IDHelp = IDHelp;
            this.Orden = Orden;
            this.NodeType = NodeType;
        }

        /// <summary>
        /// Used for a help still to be created; IDProgramItem stays Guid.Empty, and xHelp.AddHelp
        /// returns null unless it is set afterwards.
        /// </summary>
        public DataHelp(string strAlias, string DescHelp, string FileHelp, int HelpType, int Orden, int NodeType) {
            this.strAlias = strAlias;
            this.DescHelp = DescHelp;
            this.FileHelp = FileHelp;
            this.HelpType = HelpType;
            this.Orden = Orden;
            this.NodeType = NodeType;
        }
    }
}
