Partial Class frmRutaUtillaje
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents opFrame As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents opLabel As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents jsRutaUtillaje As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents LblIdOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbCancel As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents CmOK As Cyrinex.Expertis.Engine.UI.Button

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsRutaUtillaje_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRutaUtillaje))
        Me.opFrame = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblIdOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.opLabel = New Cyrinex.Expertis.Engine.UI.Label
        Me.jsRutaUtillaje = New Cyrinex.Expertis.Engine.UI.Grid
        Me.CmbCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.opFrame.SuspendLayout()
        CType(Me.jsRutaUtillaje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'opFrame
        '
        Me.opFrame.Controls.Add(Me.LblIdOperacion)
        Me.opFrame.Controls.Add(Me.LblOperacion)
        Me.opFrame.Controls.Add(Me.opLabel)
        Me.opFrame.Location = New System.Drawing.Point(3, -2)
        Me.opFrame.Name = "opFrame"
        Me.opFrame.Size = New System.Drawing.Size(549, 46)
        Me.opFrame.TabIndex = 1
        Me.opFrame.TabStop = False
        '
        'LblIdOperacion
        '
        Me.LblIdOperacion.Location = New System.Drawing.Point(80, 18)
        Me.LblIdOperacion.Name = "LblIdOperacion"
        Me.LblIdOperacion.Size = New System.Drawing.Size(0, 13)
        Me.LblIdOperacion.TabIndex = 2
        Me.LblIdOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperacion
        '
        Me.LblOperacion.Location = New System.Drawing.Point(200, 18)
        Me.LblOperacion.Name = "LblOperacion"
        Me.LblOperacion.Size = New System.Drawing.Size(0, 13)
        Me.LblOperacion.TabIndex = 0
        Me.LblOperacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'opLabel
        '
        Me.opLabel.Location = New System.Drawing.Point(8, 18)
        Me.opLabel.Name = "opLabel"
        Me.opLabel.Size = New System.Drawing.Size(70, 13)
        Me.opLabel.TabIndex = 1
        Me.opLabel.Tag = "IdRec=4561;"
        Me.opLabel.Text = "Operación:"
        Me.opLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsRutaUtillaje
        '
        Me.jsRutaUtillaje.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUtillaje", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescUtillaje")}), "")})
        jsRutaUtillaje_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jsRutaUtillaje_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jsRutaUtillaje_DesignTimeLayout_Reference_0})
        GridEXLayout1.LayoutString = resources.GetString("jsRutaUtillaje_DesignTimeLayout.LayoutString")
        Me.jsRutaUtillaje.DesignTimeLayout = GridEXLayout1
        Me.jsRutaUtillaje.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsRutaUtillaje.EntityName = ""
        Me.jsRutaUtillaje.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsRutaUtillaje.Location = New System.Drawing.Point(3, 47)
        Me.jsRutaUtillaje.Name = "jsRutaUtillaje"
        Me.jsRutaUtillaje.PrimaryDataFields = ""
        Me.jsRutaUtillaje.SecondaryDataFields = ""
        Me.jsRutaUtillaje.Size = New System.Drawing.Size(548, 188)
        Me.jsRutaUtillaje.TabIndex = 0
        Me.jsRutaUtillaje.Tag = "IdRec=4527;8444;8445;5286;4561;"
        Me.jsRutaUtillaje.ViewName = ""
        '
        'CmbCancel
        '
        Me.CmbCancel.Location = New System.Drawing.Point(280, 240)
        Me.CmbCancel.Name = "CmbCancel"
        Me.CmbCancel.Size = New System.Drawing.Size(88, 32)
        Me.CmbCancel.TabIndex = 15
        Me.CmbCancel.Text = "Cancelar"
        '
        'CmOK
        '
        Me.CmOK.Location = New System.Drawing.Point(184, 240)
        Me.CmOK.Name = "CmOK"
        Me.CmOK.Size = New System.Drawing.Size(88, 32)
        Me.CmOK.TabIndex = 14
        Me.CmOK.Text = "Aceptar"
        '
        'frmRutaUtillaje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(560, 277)
        Me.Controls.Add(Me.CmbCancel)
        Me.Controls.Add(Me.CmOK)
        Me.Controls.Add(Me.opFrame)
        Me.Controls.Add(Me.jsRutaUtillaje)
        Me.MaximizeBox = False
        Me.Name = "frmRutaUtillaje"
        Me.NavigationFields = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utillajes necesarios para la operación"
        Me.opFrame.ResumeLayout(False)
        Me.opFrame.PerformLayout()
        CType(Me.jsRutaUtillaje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
