Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmCuadrarAsientos
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngDescuadre As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame4 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cmbBuscar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents fwiOpcionCuadrarFecNAsiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiOpcionCuadrarNAsiento As Cyrinex.Expertis.Engine.UI.RadioButton
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngDescuadre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCuadrarAsientos))
        Me.cmbBuscar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngDescuadre = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiOpcionCuadrarFecNAsiento = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiOpcionCuadrarNAsiento = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.WLFrame4 = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.jngDescuadre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbBuscar
        '
        Me.cmbBuscar.Location = New System.Drawing.Point(171, 249)
        Me.cmbBuscar.Name = "cmbBuscar"
        Me.cmbBuscar.Size = New System.Drawing.Size(79, 23)
        Me.cmbBuscar.TabIndex = 2
        Me.cmbBuscar.Text = "Buscar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(284, 249)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(77, 23)
        Me.cmbAceptar.TabIndex = 0
        Me.cmbAceptar.Text = "Aceptar"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(382, 249)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(77, 23)
        Me.cmbCancelar.TabIndex = 1
        Me.cmbCancelar.Text = "Cancelar"
        '
        'jngDescuadre
        '
        Me.jngDescuadre.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        jngDescuadre_DesignTimeLayout.LayoutString = resources.GetString("jngDescuadre_DesignTimeLayout.LayoutString")
        Me.jngDescuadre.DesignTimeLayout = jngDescuadre_DesignTimeLayout
        Me.jngDescuadre.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngDescuadre.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngDescuadre.EntityName = Nothing
        Me.jngDescuadre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngDescuadre.Location = New System.Drawing.Point(7, 7)
        Me.jngDescuadre.Name = "jngDescuadre"
        Me.jngDescuadre.PrimaryDataFields = Nothing
        Me.jngDescuadre.SecondaryDataFields = Nothing
        Me.jngDescuadre.Size = New System.Drawing.Size(477, 192)
        Me.jngDescuadre.TabIndex = 3
        Me.jngDescuadre.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.jngDescuadre.ViewName = Nothing
        '
        'fwiOpcionCuadrarFecNAsiento
        '
        Me.fwiOpcionCuadrarFecNAsiento.Location = New System.Drawing.Point(16, 251)
        Me.fwiOpcionCuadrarFecNAsiento.Name = "fwiOpcionCuadrarFecNAsiento"
        Me.fwiOpcionCuadrarFecNAsiento.Size = New System.Drawing.Size(128, 21)
        Me.fwiOpcionCuadrarFecNAsiento.TabIndex = 7
        Me.fwiOpcionCuadrarFecNAsiento.Text = "Fecha/Nº Asiento"
        '
        'fwiOpcionCuadrarNAsiento
        '
        Me.fwiOpcionCuadrarNAsiento.Location = New System.Drawing.Point(16, 227)
        Me.fwiOpcionCuadrarNAsiento.Name = "fwiOpcionCuadrarNAsiento"
        Me.fwiOpcionCuadrarNAsiento.Size = New System.Drawing.Size(101, 21)
        Me.fwiOpcionCuadrarNAsiento.TabIndex = 6
        Me.fwiOpcionCuadrarNAsiento.Text = "Nº Asiento"
        '
        'WLFrame1
        '
        Me.WLFrame1.Location = New System.Drawing.Point(263, 206)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(220, 74)
        Me.WLFrame1.TabIndex = 5
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Text = "Cuadrar Asiento:"
        '
        'WLFrame4
        '
        Me.WLFrame4.Location = New System.Drawing.Point(6, 206)
        Me.WLFrame4.Name = "WLFrame4"
        Me.WLFrame4.Size = New System.Drawing.Size(256, 74)
        Me.WLFrame4.TabIndex = 4
        Me.WLFrame4.TabStop = False
        Me.WLFrame4.Text = "Buscar descuadre por:"
        '
        'frmCuadrarAsientos
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(488, 285)
        Me.Controls.Add(Me.cmbBuscar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.jngDescuadre)
        Me.Controls.Add(Me.fwiOpcionCuadrarFecNAsiento)
        Me.Controls.Add(Me.fwiOpcionCuadrarNAsiento)
        Me.Controls.Add(Me.WLFrame1)
        Me.Controls.Add(Me.WLFrame4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCuadrarAsientos"
        Me.Text = "Cuadrar Asientos"
        CType(Me.jngDescuadre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
