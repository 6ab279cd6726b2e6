Option Compare Text
Namespace Expertis.Application.ERP.EMCS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAEs
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAEs))
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(72, 20)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(210, 20)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancelar"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Grid)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(366, 185)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Lugar de Entrega"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.btnCancel)
        Me.Frame1.Controls.Add(Me.btnAceptar)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(0, 185)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(366, 55)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        '
        'Grid
        '
        Me.Grid.ColumnAutoResize = True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = "BdgDAADetalleTransporte"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(3, 17)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDDaa"
        Me.Grid.SecondaryDataFields = "IDDaa"
        Me.Grid.Size = New System.Drawing.Size(360, 165)
        Me.Grid.TabIndex = 26
        Me.Grid.ViewName = Nothing
        '
        'frmCAEs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 240)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "frmCAEs"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

End Class
End Namespace
