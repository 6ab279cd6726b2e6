Imports Janus.Windows.GridEX
Partial Class frmTablaAmortiz
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GridAmortizaciones As Engine.UI.Grid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridAmortizaciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTablaAmortiz))
        Me.GridAmortizaciones = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.GridAmortizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridAmortizaciones
        '
        Me.GridAmortizaciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAmortizaciones.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAmortizaciones.AlternatingColors = True
        GridAmortizaciones_DesignTimeLayout.LayoutString = resources.GetString("GridAmortizaciones_DesignTimeLayout.LayoutString")
        Me.GridAmortizaciones.DesignTimeLayout = GridAmortizaciones_DesignTimeLayout
        Me.GridAmortizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAmortizaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAmortizaciones.EntityName = Nothing
        Me.GridAmortizaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAmortizaciones.Location = New System.Drawing.Point(0, 0)
        Me.GridAmortizaciones.Name = "GridAmortizaciones"
        Me.GridAmortizaciones.PrimaryDataFields = Nothing
        Me.GridAmortizaciones.SecondaryDataFields = Nothing
        Me.GridAmortizaciones.Size = New System.Drawing.Size(841, 432)
        Me.GridAmortizaciones.TabIndex = 0
        Me.GridAmortizaciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAmortizaciones.ViewName = Nothing
        '
        'frmTablaAmortiz
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(841, 432)
        Me.Controls.Add(Me.GridAmortizaciones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTablaAmortiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabla de Amortizaciones"
        CType(Me.GridAmortizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
