Partial Class frmPasoAMaterial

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents fraBaja As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraNuevo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwIdEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiFamiliaElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiTipoElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiFechaCompra As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiIdEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdTipoAmort As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdGrupoAmort As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIDElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFamiliaElementoNew As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiTipoElementoNew As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents fwiIDElementoNuevo As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents fwiFechaCompraNuevo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiIdTipoAmortNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdEstadoNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdGrupoAmortNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdActivoNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIdInmovilizadoNuevo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiDescElementoNuevo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbNuevoInmovilizado As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label18 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label19 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label20 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label21 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label22 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label23 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label24 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label25 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label26 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label27 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label28 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label29 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label30 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbInmovilizado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbInmovilizadoNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbActivoNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbGrupoAmortizacionNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbEstadoNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiValorTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorTotalRevalElemA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorAmortizado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiNetoContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorResidualA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorTotalNuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorTotalRevalElemANuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorAmortizadoNuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiNetoContableNuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiValorResidualANuevo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ulbTipoElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbFamiliaElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbTipoElementoNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbFamiliaElementoNuevo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescGrupoAmortiz As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblIDGrupoAmortizacion As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.fraBaja = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescGrupoAmortiz = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbFamiliaElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbTipoElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiValorResidualA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiNetoContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorAmortizado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorTotalRevalElemA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbInmovilizado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label30 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label29 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwIdEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiFamiliaElemento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTipoElemento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFechaCompra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiIdEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdTipoAmort = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdGrupoAmort = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIDElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDGrupoAmortizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraNuevo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbFamiliaElementoNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbTipoElementoNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiValorResidualANuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiNetoContableNuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorAmortizadoNuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorTotalRevalElemANuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiValorTotalNuevo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbEstadoNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbGrupoAmortizacionNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbActivoNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbInmovilizadoNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label28 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label27 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label26 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label25 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label24 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label23 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label22 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label21 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label20 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label19 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDescElementoNuevo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiFamiliaElementoNew = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiTipoElementoNew = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIDElementoNuevo = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.fwiFechaCompraNuevo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiIdTipoAmortNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdEstadoNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdGrupoAmortNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdActivoNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdInmovilizadoNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbNuevoInmovilizado = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.fraBaja.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraNuevo.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraBaja
        '
        Me.fraBaja.Controls.Add(Me.ulbDescGrupoAmortiz)
        Me.fraBaja.Controls.Add(Me.ulbFamiliaElemento)
        Me.fraBaja.Controls.Add(Me.ulbTipoElemento)
        Me.fraBaja.Controls.Add(Me.fwiValorResidualA)
        Me.fraBaja.Controls.Add(Me.fwiNetoContable)
        Me.fraBaja.Controls.Add(Me.fwiValorAmortizado)
        Me.fraBaja.Controls.Add(Me.fwiValorTotalRevalElemA)
        Me.fraBaja.Controls.Add(Me.fwiValorTotal)
        Me.fraBaja.Controls.Add(Me.ulbEstado)
        Me.fraBaja.Controls.Add(Me.ulbActivo)
        Me.fraBaja.Controls.Add(Me.ulbInmovilizado)
        Me.fraBaja.Controls.Add(Me.ulbElemento)
        Me.fraBaja.Controls.Add(Me.Label14)
        Me.fraBaja.Controls.Add(Me.Label13)
        Me.fraBaja.Controls.Add(Me.Label12)
        Me.fraBaja.Controls.Add(Me.Label11)
        Me.fraBaja.Controls.Add(Me.Label10)
        Me.fraBaja.Controls.Add(Me.Label9)
        Me.fraBaja.Controls.Add(Me.Label8)
        Me.fraBaja.Controls.Add(Me.Label7)
        Me.fraBaja.Controls.Add(Me.Label6)
        Me.fraBaja.Controls.Add(Me.Label5)
        Me.fraBaja.Controls.Add(Me.Label4)
        Me.fraBaja.Controls.Add(Me.Label3)
        Me.fraBaja.Controls.Add(Me.Label2)
        Me.fraBaja.Controls.Add(Me.Label1)
        Me.fraBaja.Controls.Add(Me.Frame1)
        Me.fraBaja.Controls.Add(Me.FwiFamiliaElemento)
        Me.fraBaja.Controls.Add(Me.fwiTipoElemento)
        Me.fraBaja.Controls.Add(Me.fwiFechaCompra)
        Me.fraBaja.Controls.Add(Me.fwiIdEstado)
        Me.fraBaja.Controls.Add(Me.fwiIdTipoAmort)
        Me.fraBaja.Controls.Add(Me.fwiIdGrupoAmort)
        Me.fraBaja.Controls.Add(Me.fwiIdActivo)
        Me.fraBaja.Controls.Add(Me.fwiIdInmovilizado)
        Me.fraBaja.Controls.Add(Me.fwiIDElemento)
        Me.fraBaja.Controls.Add(Me.lblIDGrupoAmortizacion)
        Me.fraBaja.Location = New System.Drawing.Point(8, 8)
        Me.fraBaja.Name = "fraBaja"
        Me.fraBaja.Size = New System.Drawing.Size(664, 216)
        Me.fraBaja.TabIndex = 0
        Me.fraBaja.TabStop = False
        Me.fraBaja.Text = "Elemento Inmaterial"
        '
        'ulbDescGrupoAmortiz
        '
        Me.ulbDescGrupoAmortiz.Location = New System.Drawing.Point(208, 96)
        Me.ulbDescGrupoAmortiz.Name = "ulbDescGrupoAmortiz"
        Me.ulbDescGrupoAmortiz.Size = New System.Drawing.Size(208, 23)
        Me.ulbDescGrupoAmortiz.TabIndex = 43
        '
        'ulbFamiliaElemento
        '
        Me.ulbFamiliaElemento.Location = New System.Drawing.Point(544, 176)
        Me.ulbFamiliaElemento.Name = "ulbFamiliaElemento"
        Me.ulbFamiliaElemento.Size = New System.Drawing.Size(112, 21)
        Me.ulbFamiliaElemento.TabIndex = 42
        '
        'ulbTipoElemento
        '
        Me.ulbTipoElemento.Location = New System.Drawing.Point(208, 176)
        Me.ulbTipoElemento.Name = "ulbTipoElemento"
        Me.ulbTipoElemento.Size = New System.Drawing.Size(104, 21)
        Me.ulbTipoElemento.TabIndex = 41
        '
        'fwiValorResidualA
        '
        Me.fwiValorResidualA.Enabled = False
        Me.fwiValorResidualA.Location = New System.Drawing.Point(568, 112)
        Me.fwiValorResidualA.Name = "fwiValorResidualA"
        Me.fwiValorResidualA.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorResidualA.TabIndex = 40
        '
        'fwiNetoContable
        '
        Me.fwiNetoContable.Enabled = False
        Me.fwiNetoContable.Location = New System.Drawing.Point(568, 88)
        Me.fwiNetoContable.Name = "fwiNetoContable"
        Me.fwiNetoContable.Size = New System.Drawing.Size(88, 21)
        Me.fwiNetoContable.TabIndex = 39
        '
        'fwiValorAmortizado
        '
        Me.fwiValorAmortizado.Enabled = False
        Me.fwiValorAmortizado.Location = New System.Drawing.Point(568, 64)
        Me.fwiValorAmortizado.Name = "fwiValorAmortizado"
        Me.fwiValorAmortizado.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorAmortizado.TabIndex = 38
        '
        'fwiValorTotalRevalElemA
        '
        Me.fwiValorTotalRevalElemA.Enabled = False
        Me.fwiValorTotalRevalElemA.Location = New System.Drawing.Point(568, 40)
        Me.fwiValorTotalRevalElemA.Name = "fwiValorTotalRevalElemA"
        Me.fwiValorTotalRevalElemA.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorTotalRevalElemA.TabIndex = 37
        '
        'fwiValorTotal
        '
        Me.fwiValorTotal.Enabled = False
        Me.fwiValorTotal.Location = New System.Drawing.Point(568, 16)
        Me.fwiValorTotal.Name = "fwiValorTotal"
        Me.fwiValorTotal.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorTotal.TabIndex = 36
        '
        'ulbEstado
        '
        Me.ulbEstado.Location = New System.Drawing.Point(344, 120)
        Me.ulbEstado.Name = "ulbEstado"
        Me.ulbEstado.Size = New System.Drawing.Size(72, 21)
        Me.ulbEstado.TabIndex = 35
        '
        'ulbActivo
        '
        Me.ulbActivo.Location = New System.Drawing.Point(208, 72)
        Me.ulbActivo.Name = "ulbActivo"
        Me.ulbActivo.Size = New System.Drawing.Size(208, 21)
        Me.ulbActivo.TabIndex = 33
        '
        'ulbInmovilizado
        '
        Me.ulbInmovilizado.Location = New System.Drawing.Point(208, 48)
        Me.ulbInmovilizado.Name = "ulbInmovilizado"
        Me.ulbInmovilizado.Size = New System.Drawing.Size(208, 21)
        Me.ulbInmovilizado.TabIndex = 32
        '
        'ulbElemento
        '
        Me.ulbElemento.Location = New System.Drawing.Point(208, 24)
        Me.ulbElemento.Name = "ulbElemento"
        Me.ulbElemento.Size = New System.Drawing.Size(208, 21)
        Me.ulbElemento.TabIndex = 31
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.Location = New System.Drawing.Point(320, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 21)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Familia de Elemento"
        '
        'Label13
        '
        Me.Label13.AutoSize = False
        Me.Label13.Location = New System.Drawing.Point(8, 176)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 21)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Tipo de Elemento"
        '
        'Label12
        '
        Me.Label12.AutoSize = False
        Me.Label12.Location = New System.Drawing.Point(432, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 21)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Fecha Compra"
        '
        'Label11
        '
        Me.Label11.AutoSize = False
        Me.Label11.Location = New System.Drawing.Point(432, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 21)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Valor Residual A"
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.Location = New System.Drawing.Point(432, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 21)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Valor Neto Contable"
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Location = New System.Drawing.Point(432, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 21)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Amortizado"
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Location = New System.Drawing.Point(432, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 21)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Total Revalorización"
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Location = New System.Drawing.Point(432, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 21)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Valor Total"
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Location = New System.Drawing.Point(208, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 21)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Estado"
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Location = New System.Drawing.Point(8, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 21)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Amort.Contable"
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 21)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Grupo Amort."
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 21)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Activo"
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 21)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Inmovilizado"
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 21)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Elemento"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label30)
        Me.Frame1.Controls.Add(Me.Label29)
        Me.Frame1.Controls.Add(Me.fwIdEjercicio)
        Me.Frame1.Controls.Add(Me.fwiFecha)
        Me.Frame1.Location = New System.Drawing.Point(8, 142)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(424, 32)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = False
        Me.Label30.Location = New System.Drawing.Point(8, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 21)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "Fecha Baja"
        '
        'Label29
        '
        Me.Label29.AutoSize = False
        Me.Label29.Location = New System.Drawing.Point(208, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 21)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Ejercicio"
        '
        'fwIdEjercicio
        '
        Me.fwIdEjercicio.EntityName = "EjercicioContable"
        Me.fwIdEjercicio.Location = New System.Drawing.Point(304, 8)
        Me.fwIdEjercicio.Name = "fwIdEjercicio"
        Me.fwIdEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.fwIdEjercicio.Size = New System.Drawing.Size(104, 21)
        Me.fwIdEjercicio.TabIndex = 9
        '
        'fwiFecha
        '
        Me.fwiFecha.Location = New System.Drawing.Point(96, 8)
        Me.fwiFecha.Name = "fwiFecha"
        Me.fwiFecha.Size = New System.Drawing.Size(88, 21)
        Me.fwiFecha.TabIndex = 8
        '
        'FwiFamiliaElemento
        '
        Me.FwiFamiliaElemento.Enabled = False
        Me.FwiFamiliaElemento.Location = New System.Drawing.Point(448, 176)
        Me.FwiFamiliaElemento.Name = "FwiFamiliaElemento"
        Me.FwiFamiliaElemento.Size = New System.Drawing.Size(88, 21)
        Me.FwiFamiliaElemento.TabIndex = 10
        '
        'fwiTipoElemento
        '
        Me.fwiTipoElemento.Enabled = False
        Me.fwiTipoElemento.Location = New System.Drawing.Point(128, 176)
        Me.fwiTipoElemento.Name = "fwiTipoElemento"
        Me.fwiTipoElemento.Size = New System.Drawing.Size(72, 21)
        Me.fwiTipoElemento.TabIndex = 9
        '
        'fwiFechaCompra
        '
        Me.fwiFechaCompra.Enabled = False
        Me.fwiFechaCompra.Location = New System.Drawing.Point(568, 136)
        Me.fwiFechaCompra.Name = "fwiFechaCompra"
        Me.fwiFechaCompra.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaCompra.TabIndex = 8
        '
        'fwiIdEstado
        '
        Me.fwiIdEstado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEstado", Me.ulbEstado)})
        Me.fwiIdEstado.EntityName = "EstadoAmortizacion"
        Me.fwiIdEstado.Location = New System.Drawing.Point(272, 120)
        Me.fwiIdEstado.Name = "fwiIdEstado"
        Me.fwiIdEstado.PrimaryDataFields = "IDEstado"
        Me.fwiIdEstado.SecondaryDataFields = "IDEstado"
        Me.fwiIdEstado.Size = New System.Drawing.Size(64, 21)
        Me.fwiIdEstado.TabIndex = 6
        '
        'fwiIdTipoAmort
        '
        Me.fwiIdTipoAmort.Enabled = False
        Me.fwiIdTipoAmort.EntityName = "TipoAmortizacionCabecera"
        Me.fwiIdTipoAmort.Location = New System.Drawing.Point(128, 120)
        Me.fwiIdTipoAmort.Name = "fwiIdTipoAmort"
        Me.fwiIdTipoAmort.PrimaryDataFields = "IDTipoAmortizacion"
        Me.fwiIdTipoAmort.SecondaryDataFields = "IDTipoAmortizacion"
        Me.fwiIdTipoAmort.Size = New System.Drawing.Size(72, 21)
        Me.fwiIdTipoAmort.TabIndex = 4
        '
        'fwiIdGrupoAmort
        '
        Me.fwiIdGrupoAmort.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupoAmortiz", Me.ulbDescGrupoAmortiz)})
        Me.fwiIdGrupoAmort.Enabled = False
        Me.fwiIdGrupoAmort.EntityName = "GrupoAmortizacion"
        Me.fwiIdGrupoAmort.Location = New System.Drawing.Point(104, 96)
        Me.fwiIdGrupoAmort.Name = "fwiIdGrupoAmort"
        Me.fwiIdGrupoAmort.PrimaryDataFields = "IDGrupoAmortizacion"
        Me.fwiIdGrupoAmort.SecondaryDataFields = "IDGrupoAmortiz"
        Me.fwiIdGrupoAmort.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdGrupoAmort.TabIndex = 3
        '
        'fwiIdActivo
        '
        Me.fwiIdActivo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescActivo", Me.ulbActivo)})
        Me.fwiIdActivo.Enabled = False
        Me.fwiIdActivo.EntityName = "Activo"
        Me.fwiIdActivo.Location = New System.Drawing.Point(104, 72)
        Me.fwiIdActivo.Name = "fwiIdActivo"
        Me.fwiIdActivo.PrimaryDataFields = "IDActivo"
        Me.fwiIdActivo.SecondaryDataFields = "IDActivo"
        Me.fwiIdActivo.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdActivo.TabIndex = 2
        '
        'fwiIdInmovilizado
        '
        Me.fwiIdInmovilizado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInmovilizado", Me.ulbInmovilizado)})
        Me.fwiIdInmovilizado.Enabled = False
        Me.fwiIdInmovilizado.EntityName = "Inmovilizado"
        Me.fwiIdInmovilizado.Location = New System.Drawing.Point(104, 48)
        Me.fwiIdInmovilizado.Name = "fwiIdInmovilizado"
        Me.fwiIdInmovilizado.PrimaryDataFields = "IDInmovilizado"
        Me.fwiIdInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.fwiIdInmovilizado.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdInmovilizado.TabIndex = 1
        '
        'fwiIDElemento
        '
        Me.fwiIDElemento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescElemento", Me.ulbElemento)})
        Me.fwiIDElemento.Enabled = False
        Me.fwiIDElemento.EntityName = "ElementoAmortizable"
        Me.fwiIDElemento.Location = New System.Drawing.Point(104, 24)
        Me.fwiIDElemento.Name = "fwiIDElemento"
        Me.fwiIDElemento.PrimaryDataFields = "IDElemento"
        Me.fwiIDElemento.SecondaryDataFields = "IDElemento"
        Me.fwiIDElemento.Size = New System.Drawing.Size(96, 21)
        Me.fwiIDElemento.TabIndex = 0
        '
        'lblIDGrupoAmortizacion
        '
        Me.lblIDGrupoAmortizacion.Location = New System.Drawing.Point(240, 96)
        Me.lblIDGrupoAmortizacion.Name = "lblIDGrupoAmortizacion"
        Me.lblIDGrupoAmortizacion.Size = New System.Drawing.Size(126, 17)
        Me.lblIDGrupoAmortizacion.TabIndex = 44
        Me.lblIDGrupoAmortizacion.Text = "IDGrupoAmortizacion"
        '
        'fraNuevo
        '
        Me.fraNuevo.Controls.Add(Me.ulbFamiliaElementoNuevo)
        Me.fraNuevo.Controls.Add(Me.ulbTipoElementoNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiValorResidualANuevo)
        Me.fraNuevo.Controls.Add(Me.fwiNetoContableNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiValorAmortizadoNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiValorTotalRevalElemANuevo)
        Me.fraNuevo.Controls.Add(Me.fwiValorTotalNuevo)
        Me.fraNuevo.Controls.Add(Me.ulbEstadoNuevo)
        Me.fraNuevo.Controls.Add(Me.ulbGrupoAmortizacionNuevo)
        Me.fraNuevo.Controls.Add(Me.ulbActivoNuevo)
        Me.fraNuevo.Controls.Add(Me.ulbInmovilizadoNuevo)
        Me.fraNuevo.Controls.Add(Me.Label28)
        Me.fraNuevo.Controls.Add(Me.Label27)
        Me.fraNuevo.Controls.Add(Me.Label26)
        Me.fraNuevo.Controls.Add(Me.Label25)
        Me.fraNuevo.Controls.Add(Me.Label24)
        Me.fraNuevo.Controls.Add(Me.Label23)
        Me.fraNuevo.Controls.Add(Me.Label22)
        Me.fraNuevo.Controls.Add(Me.Label21)
        Me.fraNuevo.Controls.Add(Me.Label20)
        Me.fraNuevo.Controls.Add(Me.Label19)
        Me.fraNuevo.Controls.Add(Me.Label18)
        Me.fraNuevo.Controls.Add(Me.Label17)
        Me.fraNuevo.Controls.Add(Me.Label16)
        Me.fraNuevo.Controls.Add(Me.Label15)
        Me.fraNuevo.Controls.Add(Me.fwiDescElementoNuevo)
        Me.fraNuevo.Controls.Add(Me.FwiFamiliaElementoNew)
        Me.fraNuevo.Controls.Add(Me.FwiTipoElementoNew)
        Me.fraNuevo.Controls.Add(Me.fwiIDElementoNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiFechaCompraNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiIdTipoAmortNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiIdEstadoNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiIdGrupoAmortNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiIdActivoNuevo)
        Me.fraNuevo.Controls.Add(Me.fwiIdInmovilizadoNuevo)
        Me.fraNuevo.Location = New System.Drawing.Point(8, 232)
        Me.fraNuevo.Name = "fraNuevo"
        Me.fraNuevo.Size = New System.Drawing.Size(664, 200)
        Me.fraNuevo.TabIndex = 1
        Me.fraNuevo.TabStop = False
        Me.fraNuevo.Text = "Elemento Material"
        '
        'ulbFamiliaElementoNuevo
        '
        Me.ulbFamiliaElementoNuevo.Location = New System.Drawing.Point(544, 168)
        Me.ulbFamiliaElementoNuevo.Name = "ulbFamiliaElementoNuevo"
        Me.ulbFamiliaElementoNuevo.Size = New System.Drawing.Size(112, 21)
        Me.ulbFamiliaElementoNuevo.TabIndex = 43
        '
        'ulbTipoElementoNuevo
        '
        Me.ulbTipoElementoNuevo.Location = New System.Drawing.Point(216, 168)
        Me.ulbTipoElementoNuevo.Name = "ulbTipoElementoNuevo"
        Me.ulbTipoElementoNuevo.Size = New System.Drawing.Size(96, 21)
        Me.ulbTipoElementoNuevo.TabIndex = 42
        '
        'fwiValorResidualANuevo
        '
        Me.fwiValorResidualANuevo.Location = New System.Drawing.Point(568, 112)
        Me.fwiValorResidualANuevo.Name = "fwiValorResidualANuevo"
        Me.fwiValorResidualANuevo.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorResidualANuevo.TabIndex = 41
        '
        'fwiNetoContableNuevo
        '
        Me.fwiNetoContableNuevo.Location = New System.Drawing.Point(568, 88)
        Me.fwiNetoContableNuevo.Name = "fwiNetoContableNuevo"
        Me.fwiNetoContableNuevo.Size = New System.Drawing.Size(88, 21)
        Me.fwiNetoContableNuevo.TabIndex = 40
        '
        'fwiValorAmortizadoNuevo
        '
        Me.fwiValorAmortizadoNuevo.Location = New System.Drawing.Point(568, 64)
        Me.fwiValorAmortizadoNuevo.Name = "fwiValorAmortizadoNuevo"
        Me.fwiValorAmortizadoNuevo.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorAmortizadoNuevo.TabIndex = 39
        '
        'fwiValorTotalRevalElemANuevo
        '
        Me.fwiValorTotalRevalElemANuevo.Location = New System.Drawing.Point(568, 40)
        Me.fwiValorTotalRevalElemANuevo.Name = "fwiValorTotalRevalElemANuevo"
        Me.fwiValorTotalRevalElemANuevo.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorTotalRevalElemANuevo.TabIndex = 38
        '
        'fwiValorTotalNuevo
        '
        Me.fwiValorTotalNuevo.Location = New System.Drawing.Point(568, 16)
        Me.fwiValorTotalNuevo.Name = "fwiValorTotalNuevo"
        Me.fwiValorTotalNuevo.Size = New System.Drawing.Size(88, 21)
        Me.fwiValorTotalNuevo.TabIndex = 37
        '
        'ulbEstadoNuevo
        '
        Me.ulbEstadoNuevo.Location = New System.Drawing.Point(344, 120)
        Me.ulbEstadoNuevo.Name = "ulbEstadoNuevo"
        Me.ulbEstadoNuevo.Size = New System.Drawing.Size(72, 21)
        Me.ulbEstadoNuevo.TabIndex = 35
        '
        'ulbGrupoAmortizacionNuevo
        '
        Me.ulbGrupoAmortizacionNuevo.Location = New System.Drawing.Point(208, 96)
        Me.ulbGrupoAmortizacionNuevo.Name = "ulbGrupoAmortizacionNuevo"
        Me.ulbGrupoAmortizacionNuevo.Size = New System.Drawing.Size(208, 21)
        Me.ulbGrupoAmortizacionNuevo.TabIndex = 34
        '
        'ulbActivoNuevo
        '
        Me.ulbActivoNuevo.Location = New System.Drawing.Point(208, 72)
        Me.ulbActivoNuevo.Name = "ulbActivoNuevo"
        Me.ulbActivoNuevo.Size = New System.Drawing.Size(208, 21)
        Me.ulbActivoNuevo.TabIndex = 33
        '
        'ulbInmovilizadoNuevo
        '
        Me.ulbInmovilizadoNuevo.Location = New System.Drawing.Point(208, 48)
        Me.ulbInmovilizadoNuevo.Name = "ulbInmovilizadoNuevo"
        Me.ulbInmovilizadoNuevo.Size = New System.Drawing.Size(208, 21)
        Me.ulbInmovilizadoNuevo.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = False
        Me.Label28.Location = New System.Drawing.Point(432, 112)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(128, 21)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "Valor Residual A"
        '
        'Label27
        '
        Me.Label27.AutoSize = False
        Me.Label27.Location = New System.Drawing.Point(432, 88)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(128, 21)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Valor Neto Contable"
        '
        'Label26
        '
        Me.Label26.AutoSize = False
        Me.Label26.Location = New System.Drawing.Point(432, 64)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(128, 21)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Amortizado"
        '
        'Label25
        '
        Me.Label25.AutoSize = False
        Me.Label25.Location = New System.Drawing.Point(432, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 21)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Total Revalorización"
        '
        'Label24
        '
        Me.Label24.AutoSize = False
        Me.Label24.Location = New System.Drawing.Point(432, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(128, 21)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "Valor Total"
        '
        'Label23
        '
        Me.Label23.AutoSize = False
        Me.Label23.Location = New System.Drawing.Point(320, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(128, 21)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Familia de Elemento"
        '
        'Label22
        '
        Me.Label22.AutoSize = False
        Me.Label22.Location = New System.Drawing.Point(216, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 21)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Estado"
        '
        'Label21
        '
        Me.Label21.AutoSize = False
        Me.Label21.Location = New System.Drawing.Point(8, 168)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 21)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Tipo de Elemento"
        '
        'Label20
        '
        Me.Label20.AutoSize = False
        Me.Label20.Location = New System.Drawing.Point(8, 144)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 21)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Fecha Compra"
        '
        'Label19
        '
        Me.Label19.AutoSize = False
        Me.Label19.Location = New System.Drawing.Point(8, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 21)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Amort.Contable"
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Location = New System.Drawing.Point(8, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 21)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Grupo Amort."
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Location = New System.Drawing.Point(8, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 21)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Activo"
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 21)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Inmovilizado"
        '
        'Label15
        '
        Me.Label15.AutoSize = False
        Me.Label15.Location = New System.Drawing.Point(8, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 21)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Elemento"
        '
        'fwiDescElementoNuevo
        '
        Me.fwiDescElementoNuevo.Location = New System.Drawing.Point(208, 24)
        Me.fwiDescElementoNuevo.Name = "fwiDescElementoNuevo"
        Me.fwiDescElementoNuevo.Size = New System.Drawing.Size(216, 21)
        Me.fwiDescElementoNuevo.TabIndex = 14
        '
        'FwiFamiliaElementoNew
        '
        Me.FwiFamiliaElementoNew.Enabled = False
        Me.FwiFamiliaElementoNew.Location = New System.Drawing.Point(448, 168)
        Me.FwiFamiliaElementoNew.Name = "FwiFamiliaElementoNew"
        Me.FwiFamiliaElementoNew.Size = New System.Drawing.Size(88, 21)
        Me.FwiFamiliaElementoNew.TabIndex = 8
        '
        'FwiTipoElementoNew
        '
        Me.FwiTipoElementoNew.Enabled = False
        Me.FwiTipoElementoNew.Location = New System.Drawing.Point(128, 168)
        Me.FwiTipoElementoNew.Name = "FwiTipoElementoNew"
        Me.FwiTipoElementoNew.Size = New System.Drawing.Size(80, 21)
        Me.FwiTipoElementoNew.TabIndex = 7
        '
        'fwiIDElementoNuevo
        '
        Me.fwiIDElementoNuevo.Location = New System.Drawing.Point(104, 24)
        Me.fwiIDElementoNuevo.Name = "fwiIDElementoNuevo"
        Me.fwiIDElementoNuevo.Size = New System.Drawing.Size(96, 21)
        Me.fwiIDElementoNuevo.TabIndex = 6
        '
        'fwiFechaCompraNuevo
        '
        Me.fwiFechaCompraNuevo.Location = New System.Drawing.Point(104, 144)
        Me.fwiFechaCompraNuevo.Name = "fwiFechaCompraNuevo"
        Me.fwiFechaCompraNuevo.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaCompraNuevo.TabIndex = 5
        '
        'fwiIdTipoAmortNuevo
        '
        Me.fwiIdTipoAmortNuevo.EntityName = "TipoAmortizacionCabecera"
        Me.fwiIdTipoAmortNuevo.Location = New System.Drawing.Point(128, 120)
        Me.fwiIdTipoAmortNuevo.Name = "fwiIdTipoAmortNuevo"
        Me.fwiIdTipoAmortNuevo.SecondaryDataFields = "IDTipoAmortizacion"
        Me.fwiIdTipoAmortNuevo.Size = New System.Drawing.Size(72, 21)
        Me.fwiIdTipoAmortNuevo.TabIndex = 4
        '
        'fwiIdEstadoNuevo
        '
        Me.fwiIdEstadoNuevo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEstado", Me.ulbEstadoNuevo)})
        Me.fwiIdEstadoNuevo.EntityName = "EstadoAmortizacion"
        Me.fwiIdEstadoNuevo.Location = New System.Drawing.Point(272, 120)
        Me.fwiIdEstadoNuevo.Name = "fwiIdEstadoNuevo"
        Me.fwiIdEstadoNuevo.SecondaryDataFields = "IDEstado"
        Me.fwiIdEstadoNuevo.Size = New System.Drawing.Size(64, 21)
        Me.fwiIdEstadoNuevo.TabIndex = 3
        '
        'fwiIdGrupoAmortNuevo
        '
        Me.fwiIdGrupoAmortNuevo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupoAmortiz", Me.ulbGrupoAmortizacionNuevo)})
        Me.fwiIdGrupoAmortNuevo.EntityName = "GrupoAmortizacion"
        Me.fwiIdGrupoAmortNuevo.Location = New System.Drawing.Point(104, 96)
        Me.fwiIdGrupoAmortNuevo.Name = "fwiIdGrupoAmortNuevo"
        Me.fwiIdGrupoAmortNuevo.SecondaryDataFields = "IDGrupoAmortiz"
        Me.fwiIdGrupoAmortNuevo.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdGrupoAmortNuevo.TabIndex = 2
        '
        'fwiIdActivoNuevo
        '
        Me.fwiIdActivoNuevo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescActivo", Me.ulbActivoNuevo)})
        Me.fwiIdActivoNuevo.EntityName = "Activo"
        Me.fwiIdActivoNuevo.Location = New System.Drawing.Point(104, 72)
        Me.fwiIdActivoNuevo.Name = "fwiIdActivoNuevo"
        Me.fwiIdActivoNuevo.SecondaryDataFields = "IDActivo"
        Me.fwiIdActivoNuevo.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdActivoNuevo.TabIndex = 1
        '
        'fwiIdInmovilizadoNuevo
        '
        Me.fwiIdInmovilizadoNuevo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInmovilizado", Me.ulbInmovilizadoNuevo)})
        Me.fwiIdInmovilizadoNuevo.EntityName = "Inmovilizado"
        Me.fwiIdInmovilizadoNuevo.Location = New System.Drawing.Point(104, 48)
        Me.fwiIdInmovilizadoNuevo.Name = "fwiIdInmovilizadoNuevo"
        Me.fwiIdInmovilizadoNuevo.SecondaryDataFields = "IDInmovilizado"
        Me.fwiIdInmovilizadoNuevo.Size = New System.Drawing.Size(96, 21)
        Me.fwiIdInmovilizadoNuevo.TabIndex = 0
        '
        'cmbNuevoInmovilizado
        '
        Me.cmbNuevoInmovilizado.Location = New System.Drawing.Point(32, 448)
        Me.cmbNuevoInmovilizado.Name = "cmbNuevoInmovilizado"
        Me.cmbNuevoInmovilizado.Size = New System.Drawing.Size(128, 32)
        Me.cmbNuevoInmovilizado.TabIndex = 2
        Me.cmbNuevoInmovilizado.Text = "Nuevo Inmovilizado"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(416, 448)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(96, 32)
        Me.cmdAceptar.TabIndex = 3
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(552, 448)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(96, 32)
        Me.cmdCancelar.TabIndex = 4
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmPasoAMaterial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 493)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmbNuevoInmovilizado)
        Me.Controls.Add(Me.fraNuevo)
        Me.Controls.Add(Me.fraBaja)
        Me.EntityName = "ElementoAmortizable"
        Me.Name = "frmPasoAMaterial"
        Me.NavigationFields = "IDElemento"
        Me.Text = "Paso de un Elemento de Inmaterial a Material"
        Me.ViewName = "tbMaestroElementoAmortizable"
        Me.fraBaja.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.fraNuevo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
