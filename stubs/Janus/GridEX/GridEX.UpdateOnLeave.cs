// Stands in for the Janus GridEX grid's UpdateOnLeave (Janus.Windows.GridEX.GridEX): whether the row being
// edited is committed to its data when the focus leaves the grid. The sales order screen (047) turns it off
// while its evaluator or configurator form has the focus, and on again once the line is complete.
using System;

namespace Janus.Windows.GridEX
{
    public partial class GridEX
    {
        bool updateOnLeave = true;

        /// <summary>Whether leaving the grid commits the row being edited (true by default).</summary>
        public bool UpdateOnLeave
        {
            get { return updateOnLeave; }
            set { updateOnLeave = value; }
        }

        protected override void OnLeave(EventArgs e)
        {
            if (updateOnLeave && DataChanged) UpdateData();
            base.OnLeave(e);
        }
    }
}
