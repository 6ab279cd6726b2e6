Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmQuickInfoRecurso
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents PrgOcupacion As Janus.Windows.EditControls.UIProgressBar
    Friend WithEvents LblOcupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdHorarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlOcupacion As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmInfoRec As Cyrinex.Expertis.Engine.UI.Frame
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdHorarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmQuickInfoRecurso))
        Me.PrgOcupacion = New Janus.Windows.EditControls.UIProgressBar
        Me.LblOcupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.GrdHorarios = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlOcupacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmInfoRec = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.GrdHorarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlOcupacion.suspendlayout()
        Me.FrmInfoRec.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrgOcupacion
        '
        Me.PrgOcupacion.Location = New System.Drawing.Point(8, 21)
        Me.PrgOcupacion.Name = "PrgOcupacion"
        Me.PrgOcupacion.ShowPercentage = True
        Me.PrgOcupacion.Size = New System.Drawing.Size(185, 23)
        Me.PrgOcupacion.TabIndex = 0
        '
        'LblOcupacion
        '
        Me.LblOcupacion.Location = New System.Drawing.Point(5, 5)
        Me.LblOcupacion.Name = "LblOcupacion"
        Me.LblOcupacion.Size = New System.Drawing.Size(66, 13)
        Me.LblOcupacion.TabIndex = 1
        Me.LblOcupacion.Text = "Ocupación"
        '
        'GrdHorarios
        '
        Me.GrdHorarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdHorarios.AllowColumnDrag = False
        Me.GrdHorarios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdHorarios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdHorarios.AlternatingColors = True
        Me.GrdHorarios.ColumnAutoResize = True
        GrdHorarios_DesignTimeLayout.LayoutString = resources.GetString("GrdHorarios_DesignTimeLayout.LayoutString")
        Me.GrdHorarios.DesignTimeLayout = GrdHorarios_DesignTimeLayout
        Me.GrdHorarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdHorarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdHorarios.EntityName = Nothing
        Me.GrdHorarios.Location = New System.Drawing.Point(3, 66)
        Me.GrdHorarios.Name = "GrdHorarios"
        Me.GrdHorarios.PrimaryDataFields = Nothing
        Me.GrdHorarios.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdHorarios.SecondaryDataFields = Nothing
        Me.GrdHorarios.Size = New System.Drawing.Size(198, 140)
        Me.GrdHorarios.TabIndex = 2
        Me.GrdHorarios.ViewName = Nothing
        '
        'PnlOcupacion
        '
        Me.PnlOcupacion.Controls.Add(Me.LblOcupacion)
        Me.PnlOcupacion.Controls.Add(Me.PrgOcupacion)
        Me.PnlOcupacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlOcupacion.Location = New System.Drawing.Point(3, 17)
        Me.PnlOcupacion.Name = "PnlOcupacion"
        Me.PnlOcupacion.Size = New System.Drawing.Size(198, 49)
        Me.PnlOcupacion.TabIndex = 3
        '
        'FrmInfoRec
        '
        Me.FrmInfoRec.Controls.Add(Me.GrdHorarios)
        Me.FrmInfoRec.Controls.Add(Me.PnlOcupacion)
        Me.FrmInfoRec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmInfoRec.Location = New System.Drawing.Point(0, 0)
        Me.FrmInfoRec.Name = "FrmInfoRec"
        Me.FrmInfoRec.Size = New System.Drawing.Size(204, 209)
        Me.FrmInfoRec.TabIndex = 4
        Me.FrmInfoRec.TabStop = False
        Me.FrmInfoRec.Text = "Recurso:"
        '
        'FrmQuickInfoRecurso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 209)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrmInfoRec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmQuickInfoRecurso"
        Me.Text = ""
        CType(Me.GrdHorarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlOcupacion.ResumeLayout(False)
        Me.PnlOcupacion.PerformLayout()
        Me.FrmInfoRec.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
