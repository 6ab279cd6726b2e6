Option Strict Off
Option Explicit On
Partial Class frmArticuloEstructura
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

	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Puede modificarse utilizando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim layout_jngArticuloEstructura As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Me.fwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
		Me.fwiIdArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
		Me.lblfwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
		Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
		Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
		Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
		Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
		Me.jngArticuloEstructura = New Cyrinex.Expertis.Engine.UI.Grid
		Me.Panel1.suspendlayout()
		CType(Me.jngArticuloEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fwiDescArticulo
		'
		Me.fwiDescArticulo.Enabled = false
		Me.fwiDescArticulo.Location = New System.Drawing.Point(176, 16)
		Me.fwiDescArticulo.Name = "fwiDescArticulo"
		Me.fwiDescArticulo.Size = New System.Drawing.Size(345, 21)
		Me.fwiDescArticulo.TabIndex = 2
		'
		'fwiIdArticulo
		'
		Me.fwiIdArticulo.Enabled = false
		Me.fwiIdArticulo.Location = New System.Drawing.Point(64, 16)
		Me.fwiIdArticulo.Name = "fwiIdArticulo"
		Me.fwiIdArticulo.Size = New System.Drawing.Size(104, 21)
		Me.fwiIdArticulo.TabIndex = 3
		'
		'lblfwiIdArticulo
		'
		Me.lblfwiIdArticulo.Location = New System.Drawing.Point(6, 16)
		Me.lblfwiIdArticulo.Name = "lblfwiIdArticulo"
		Me.lblfwiIdArticulo.Size = New System.Drawing.Size(47, 17)
		Me.lblfwiIdArticulo.TabIndex = 3
		Me.lblfwiIdArticulo.Tag = "IdRec=4430;"
		Me.lblfwiIdArticulo.Text = "Artículo"
		'
		'WLFrame1
		'
		Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
		Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
		Me.WLFrame1.Name = "WLFrame1"
		Me.WLFrame1.Size = New System.Drawing.Size(528, 43)
		Me.WLFrame1.TabIndex = 1
		Me.WLFrame1.TabStop = false
		Me.WLFrame1.Tag = "IdRec=0;"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.cmbCancelar)
		Me.Panel1.Controls.Add(Me.CmbAceptar)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 238)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(528, 48)
		Me.Panel1.TabIndex = 4
		'
		'cmbCancelar
		'
		Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmbCancelar.Location = New System.Drawing.Point(272, 7)
		Me.cmbCancelar.Name = "cmbCancelar"
		Me.cmbCancelar.Size = New System.Drawing.Size(84, 32)
		Me.cmbCancelar.TabIndex = 7
		Me.cmbCancelar.Text = "Cancelar"
		'
		'CmbAceptar
		'
		Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.CmbAceptar.Location = New System.Drawing.Point(176, 7)
		Me.CmbAceptar.Name = "CmbAceptar"
		Me.CmbAceptar.Size = New System.Drawing.Size(84, 32)
		Me.CmbAceptar.TabIndex = 6
		Me.CmbAceptar.Text = "Aceptar"
		'
		'jngArticuloEstructura
		'
		Me.jngArticuloEstructura.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRuta", "ArticuloRuta", "IDRuta")})
		layout_jngArticuloEstructura.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticulo""><Caption>IDArticulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>72</Width></Column0>" & _
			"<Column1 ID=""IDEstructura""><Caption>Estructura</Caption><DataMember>IDEstructura</DataMember><Key>IDEstructura</Key><MaxLength>10</MaxLength><Position>1</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column1>" & _
			"<Column2 ID=""DescEstructura""><Caption>Desc. Estructura</Caption><DataMember>DescEstructura</DataMember><Key>DescEstructura</Key><MaxLength>100</MaxLength><Position>2</Position><TextAlignment>Near</TextAlignment><Width>191</Width></Column2>" & _
			"<Column3 ID=""Principal""><Caption>Principal</Caption><ColumnType>CheckBox</ColumnType><DataMember>Principal</DataMember><EditType>CheckBox</EditType><Key>Principal</Key><Position>3</Position><TextAlignment>Center</TextAlignment><Width>60</Width><DefaultValue>False</DefaultValue></Column3>" & _
			"<Column4 ID=""FechaVigencia""><Caption>Fecha Vigencia</Caption><DataMember>FechaVigencia</DataMember><EditType>CalendarCombo</EditType><Key>FechaVigencia</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>87</Width></Column4>" & _
			"<Column5 ID=""IDRuta""><Caption>Ruta</Caption><DataMember>IDRuta</DataMember><Key>IDRuta</Key><MaxLength>10</MaxLength><Position>5</Position><TextAlignment>Near</TextAlignment><Width>80</Width></Column5>" & _
			"</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
		Me.jngArticuloEstructura.DesignTimeLayout = layout_jngArticuloEstructura
		Me.jngArticuloEstructura.Dock = System.Windows.Forms.DockStyle.Fill
		Me.jngArticuloEstructura.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
		Me.jngArticuloEstructura.EntityName = ""
		Me.jngArticuloEstructura.Font = New System.Drawing.Font("Verdana", 8.25!)
		Me.jngArticuloEstructura.Location = New System.Drawing.Point(0, 43)
		Me.jngArticuloEstructura.Name = "jngArticuloEstructura"
		Me.jngArticuloEstructura.PrimaryDataFields = Nothing
		Me.jngArticuloEstructura.SecondaryDataFields = Nothing
		Me.jngArticuloEstructura.Size = New System.Drawing.Size(528, 195)
		Me.jngArticuloEstructura.TabIndex = 5
		Me.jngArticuloEstructura.Tag = "IdRec=4377:4487:4488:4489:4490:4491:;"
		Me.jngArticuloEstructura.ViewName = ""
		'
		'frmArticuloEstructura
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(528, 286)
		Me.Controls.Add(Me.jngArticuloEstructura)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.lblfwiIdArticulo)
		Me.Controls.Add(Me.fwiDescArticulo)
		Me.Controls.Add(Me.fwiIdArticulo)
		Me.Controls.Add(Me.WLFrame1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HelpButton = false
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "frmArticuloEstructura"
		Me.NavigationFields = ""
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Mantenimiento de Estructuras"
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Panel1.ResumeLayout(false)
		CType(Me.jngArticuloEstructura, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(false)

	End Sub
	Friend WithEvents fwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents fwiIdArticulo As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents lblfwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents jngArticuloEstructura As Cyrinex.Expertis.Engine.UI.Grid
End Class
