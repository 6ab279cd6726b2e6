<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpEstructura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngComponentes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmArticulo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblQUnidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQUnidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnMarcarTodos = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnDesmarcarTodos = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngComponentes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmArticulo.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngComponentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmArticulo
        '
        Me.frmArticulo.Controls.Add(Me.lblArticulo)
        Me.frmArticulo.Controls.Add(Me.txtIDArticulo)
        Me.frmArticulo.Controls.Add(Me.lblDescArticulo)
        Me.frmArticulo.Controls.Add(Me.lblQUnidad)
        Me.frmArticulo.Controls.Add(Me.ntxQUnidad)
        Me.frmArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmArticulo.Location = New System.Drawing.Point(0, 0)
        Me.frmArticulo.Name = "frmArticulo"
        Me.frmArticulo.Size = New System.Drawing.Size(600, 76)
        Me.frmArticulo.TabIndex = 0
        Me.frmArticulo.TabStop = False
        Me.frmArticulo.Text = "Artículo"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(10, 22)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(80, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(96, 18)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(120, 21)
        Me.txtIDArticulo.TabIndex = 1
        '
        'lblDescArticulo
        '
        Me.lblDescArticulo.Location = New System.Drawing.Point(222, 18)
        Me.lblDescArticulo.Name = "lblDescArticulo"
        Me.lblDescArticulo.Size = New System.Drawing.Size(366, 21)
        Me.lblDescArticulo.TabIndex = 2
        '
        'lblQUnidad
        '
        Me.lblQUnidad.Location = New System.Drawing.Point(10, 48)
        Me.lblQUnidad.Name = "lblQUnidad"
        Me.lblQUnidad.Size = New System.Drawing.Size(80, 13)
        Me.lblQUnidad.TabIndex = 3
        Me.lblQUnidad.Text = "Cant. Unidad"
        '
        'ntxQUnidad
        '
        Me.ntxQUnidad.DisabledBackColor = System.Drawing.Color.White
        Me.ntxQUnidad.Enabled = False
        Me.ntxQUnidad.Location = New System.Drawing.Point(96, 44)
        Me.ntxQUnidad.Name = "ntxQUnidad"
        Me.ntxQUnidad.Size = New System.Drawing.Size(120, 21)
        Me.ntxQUnidad.TabIndex = 4
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnMarcarTodos)
        Me.pnlBotones.Controls.Add(Me.btnDesmarcarTodos)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 336)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(600, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnMarcarTodos
        '
        Me.btnMarcarTodos.Location = New System.Drawing.Point(10, 8)
        Me.btnMarcarTodos.Name = "btnMarcarTodos"
        Me.btnMarcarTodos.Size = New System.Drawing.Size(110, 28)
        Me.btnMarcarTodos.TabIndex = 0
        Me.btnMarcarTodos.Text = "Marcar Todos"
        '
        'btnDesmarcarTodos
        '
        Me.btnDesmarcarTodos.Location = New System.Drawing.Point(126, 8)
        Me.btnDesmarcarTodos.Name = "btnDesmarcarTodos"
        Me.btnDesmarcarTodos.Size = New System.Drawing.Size(110, 28)
        Me.btnDesmarcarTodos.TabIndex = 1
        Me.btnDesmarcarTodos.Text = "Desmarcar Todos"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(394, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(498, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        '
        'jngComponentes
        '
        jngComponentes_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""Importar""><Caption>Importar</Caption><DataMember>Importar</DataMember><EditType>CheckBox</EditType><ColumnType>CheckBox</ColumnType><Key>Importar</Key><Position>0</Position><Width>60</Width></Column0>" & _
            "<Column1 ID=""IDComponente""><Caption>Componente</Caption><DataMember>IDComponente</DataMember><EditType>NoEdit</EditType><Key>IDComponente</Key><Position>1</Position><Width>110</Width></Column1>" & _
            "<Column2 ID=""DescComponente""><Caption>Descripción</Caption><DataMember>DescComponente</DataMember><EditType>NoEdit</EditType><Key>DescComponente</Key><Position>2</Position><Width>230</Width></Column2>" & _
            "<Column3 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.####</FormatString><Key>Cantidad</Key><Position>3</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>80</Width></Column3>" & _
            "<Column4 ID=""QUnidad""><Caption>Cant. por Unidad</Caption><DataMember>QUnidad</DataMember><FormatString>#,##0.####</FormatString><Key>QUnidad</Key><Position>4</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>100</Width></Column4>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngComponentes.DesignTimeLayout = jngComponentes_DesignTimeLayout
        Me.jngComponentes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngComponentes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngComponentes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngComponentes.Location = New System.Drawing.Point(0, 76)
        Me.jngComponentes.Name = "jngComponentes"
        Me.jngComponentes.Size = New System.Drawing.Size(600, 260)
        Me.jngComponentes.TabIndex = 1
        '
        'frmImpEstructura
        '
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(600, 380)
        Me.Controls.Add(Me.jngComponentes)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmArticulo)
        Me.Name = "frmImpEstructura"
        Me.Text = "Importar Estructura"
        Me.frmArticulo.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngComponentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmArticulo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblQUnidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxQUnidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnMarcarTodos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnDesmarcarTodos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngComponentes As Cyrinex.Expertis.Engine.UI.Grid
End Class
