/*
 * Shows a wait window while a copy runs. It is a fixed tool window with no control box, centred,
 * with a wait cursor, two message labels and a progress bar. When the form loads, a timer starts.
 * Every 200 ms the bar moves forward, so it only shows that work is going on, not how much is
 * done. The shown code never closes the form.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Cyrinex.Expertis.Engine.UI;
using Janus.Windows.EditControls;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Cyrinex.Expertis.Application.ERP.DiarioContable
{
    [Microsoft.VisualBasic.CompilerServices.OptionText()]
    public class FrmProcesoCopia : Cyrinex.Expertis.Engine.UI.FormBase
    {

        // Form reemplaza a Dispose para limpiar la lista de componentes.
        protected override void Dispose(bool disposing)
        {
            // The timer was created with components, so it is disposed here along with the form.
            // That stops its ticks.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
        // Puede modificarse utilizando el Diseñador de Windows Forms. 
        // No lo modifique con el editor de código.
        internal virtual Cyrinex.Expertis.Engine.UI.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual System.Windows.Forms.Timer Timer1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Timer1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old timer's Tick handler is removed before the new one's is added. This
                // keeps exactly one Timer1_Tick subscription when the timer is swapped, and none
                // when the timer is set to null.
                EventHandler eventHandler = Timer1_Tick;
                if (_Timer1 != null)
                {
                    _Timer1.Tick -= eventHandler;
                }
                _Timer1 = value;
                if (_Timer1 != null)
                {
                    _Timer1.Tick += eventHandler;
                }
            }
        }

        internal virtual UIProgressBar UIPgr
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _UIPgr;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _UIPgr = value;
            }
        }

        internal virtual Cyrinex.Expertis.Engine.UI.Label Label2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.Label1 = new Cyrinex.Expertis.Engine.UI.Label();
            this.Timer1 = new System.Windows.Forms.Timer(this.components);
            this.UIPgr = new Janus.Windows.EditControls.UIProgressBar();
            this.Label2 = new Cyrinex.Expertis.Engine.UI.Label();
            this.SuspendLayout();
            //
            //Label1
            //
            this.Label1.Location = new System.Drawing.Point(9, 8);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(296, 40);
            this.Label1.TabIndex = 0;
            this.Label1.Text = "El Proceso de Copiado se está ejecutando, la tarea tardará unos minutos.";
            this.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            //
            //Timer1
            //
            this.Timer1.Interval = 200;
            //
            //UIPgr
            //
            this.UIPgr.Location = new System.Drawing.Point(9, 80);
            this.UIPgr.Name = "UIPgr";
            this.UIPgr.Size = new System.Drawing.Size(296, 23);
            this.UIPgr.TabIndex = 2;
            this.UIPgr.Tag = "";
            this.UIPgr.Text = "Procesando....";
            this.UIPgr.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007;
            //
            //Label2
            //
            this.Label2.Location = new System.Drawing.Point(13, 48);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(288, 23);
            this.Label2.TabIndex = 3;
            this.Label2.Text = "Por Favor espere...";
            this.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            //
            //FrmProcesoCopia
            //
            this.AutoScaleBaseSize = new System.Drawing.Size(6, 14);
            this.ClientSize = new System.Drawing.Size(314, 111);
            this.ControlBox = false;
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.UIPgr);
            this.Controls.Add(this.Label1);
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.HelpButton = false;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FrmProcesoCopia";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Proceso de Copia en Curso";
            this.WindowState = System.Windows.Forms.FormWindowState.Normal;
            this.ResumeLayout(false);

        }

        /// <summary>
        /// Set _Timer1 only through Timer1. Setting the field directly would skip wiring the Tick
        /// handler.
        /// </summary>
        private Janus.Windows.EditControls.UIProgressBar _UIPgr;
        private System.Windows.Forms.Timer _Timer1;
        private Cyrinex.Expertis.Engine.UI.Label _Label2;
        private Cyrinex.Expertis.Engine.UI.Label _Label1;

        //NOTE: The following placeholder declaration is required by the Windows Form Designer.
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        private IContainer components;

        public FrmProcesoCopia()
        {
            // The handler is attached before InitializeComponent, but it only runs when the form
            // is shown. By then Timer1 exists.
            this.Load += FrmProcesoPlanif_Load;
            this.InitializeComponent();
        }

        /// <summary>
        /// The bar steps by 10 and goes back to 0 once it reaches 100. For example, 90 becomes 100,
        /// and on the next tick 100 becomes 0. The checked addition cannot overflow because the
        /// value is below 100 before adding.
        /// </summary>
        private void Timer1_Tick(System.Object sender, System.EventArgs e)
        {
            if (UIPgr.Value < 100)
            {
                UIPgr.Value = checked(UIPgr.Value + 10);
            }
            else
            {
                UIPgr.Value = 0;
            }
        }

        private void FrmProcesoPlanif_Load(object sender, System.EventArgs e)
        {
            // Starting the timer here means ticks begin only once the form is shown.
            Timer1.Enabled = true;
        }
    }
}
