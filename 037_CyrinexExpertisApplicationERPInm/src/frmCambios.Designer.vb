Partial Class frmCambios
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblVolcar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnMover As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnValorResidual As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnTipoAmort As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnTipoAmortTecnica As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnTipoAmortFiscal As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnValorTotal As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbValorResidualActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtIdTipoAmortActual As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents NtbValorTotalRevalActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtIDTipoAmortTecnicaActual As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtIDTipoAmortFiscalActual As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIDTipoAmortFiscal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoAmortFiscal As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblIDTipoAmortTecnica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoAmortTecnica As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblFechaReval As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaReval As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblValorTotalReval As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbValorTotalReval As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblIDTipoAmort As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoAmort As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblValorResidual As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbValorResidual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ULblTipoAmort As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblTipoAmortFiscal As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblTipoAmortTecnica As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ChkPorMeses As Cyrinex.Expertis.Engine.UI.CheckBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbTipoAmort_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoAmortFiscal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoAmortTecnica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCambios))
        CmbTipoAmortTecnica_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        CmbTipoAmort_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkPorMeses = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ULblTipoAmortFiscal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblTipoAmortTecnica = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblTipoAmort = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblVolcar = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnMover = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnValorResidual = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTipoAmort = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTipoAmortTecnica = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnTipoAmortFiscal = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnValorTotal = New Cyrinex.Expertis.Engine.UI.Button
        Me.NtbValorResidualActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TxtIdTipoAmortActual = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbValorTotalRevalActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TxtIDTipoAmortTecnicaActual = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtIDTipoAmortFiscalActual = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDTipoAmortFiscal = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoAmortFiscal = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblIDTipoAmortTecnica = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoAmortTecnica = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFechaReval = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaReval = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblValorTotalReval = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorTotalReval = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblIDTipoAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoAmort = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblValorResidual = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorResidual = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatos.SuspendLayout()
        CType(Me.CmbTipoAmortFiscal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoAmortTecnica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoAmort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(206, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 34)
        Me.BtnAceptar.TabIndex = 1
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(302, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 34)
        Me.BtnCancelar.TabIndex = 2
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.ChkPorMeses)
        Me.FrmDatos.Controls.Add(Me.ULblTipoAmortFiscal)
        Me.FrmDatos.Controls.Add(Me.ULblTipoAmortTecnica)
        Me.FrmDatos.Controls.Add(Me.ULblTipoAmort)
        Me.FrmDatos.Controls.Add(Me.LblVolcar)
        Me.FrmDatos.Controls.Add(Me.BtnMover)
        Me.FrmDatos.Controls.Add(Me.BtnValorResidual)
        Me.FrmDatos.Controls.Add(Me.BtnTipoAmort)
        Me.FrmDatos.Controls.Add(Me.BtnTipoAmortTecnica)
        Me.FrmDatos.Controls.Add(Me.BtnTipoAmortFiscal)
        Me.FrmDatos.Controls.Add(Me.BtnValorTotal)
        Me.FrmDatos.Controls.Add(Me.NtbValorResidualActual)
        Me.FrmDatos.Controls.Add(Me.TxtIdTipoAmortActual)
        Me.FrmDatos.Controls.Add(Me.NtbValorTotalRevalActual)
        Me.FrmDatos.Controls.Add(Me.TxtIDTipoAmortTecnicaActual)
        Me.FrmDatos.Controls.Add(Me.TxtIDTipoAmortFiscalActual)
        Me.FrmDatos.Controls.Add(Me.LblIDTipoAmortFiscal)
        Me.FrmDatos.Controls.Add(Me.CmbTipoAmortFiscal)
        Me.FrmDatos.Controls.Add(Me.LblIDTipoAmortTecnica)
        Me.FrmDatos.Controls.Add(Me.CmbTipoAmortTecnica)
        Me.FrmDatos.Controls.Add(Me.LblFechaReval)
        Me.FrmDatos.Controls.Add(Me.ClbFechaReval)
        Me.FrmDatos.Controls.Add(Me.LblValorTotalReval)
        Me.FrmDatos.Controls.Add(Me.NtbValorTotalReval)
        Me.FrmDatos.Controls.Add(Me.LblIDTipoAmort)
        Me.FrmDatos.Controls.Add(Me.CmbTipoAmort)
        Me.FrmDatos.Controls.Add(Me.LblValorResidual)
        Me.FrmDatos.Controls.Add(Me.NtbValorResidual)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(597, 221)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Cambio"
        '
        'ChkPorMeses
        '
        Me.ChkPorMeses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPorMeses.Location = New System.Drawing.Point(173, 200)
        Me.ChkPorMeses.Name = "ChkPorMeses"
        Me.ChkPorMeses.Size = New System.Drawing.Size(152, 19)
        Me.ChkPorMeses.TabIndex = 82
        Me.ChkPorMeses.Text = "Amort. por meses"
        '
        'ULblTipoAmortFiscal
        '
        Me.ULblTipoAmortFiscal.Location = New System.Drawing.Point(433, 147)
        Me.ULblTipoAmortFiscal.Name = "ULblTipoAmortFiscal"
        Me.ULblTipoAmortFiscal.Size = New System.Drawing.Size(153, 21)
        Me.ULblTipoAmortFiscal.TabIndex = 69
        '
        'ULblTipoAmortTecnica
        '
        Me.ULblTipoAmortTecnica.Location = New System.Drawing.Point(433, 120)
        Me.ULblTipoAmortTecnica.Name = "ULblTipoAmortTecnica"
        Me.ULblTipoAmortTecnica.Size = New System.Drawing.Size(153, 21)
        Me.ULblTipoAmortTecnica.TabIndex = 68
        '
        'ULblTipoAmort
        '
        Me.ULblTipoAmort.Location = New System.Drawing.Point(436, 94)
        Me.ULblTipoAmort.Name = "ULblTipoAmort"
        Me.ULblTipoAmort.Size = New System.Drawing.Size(150, 21)
        Me.ULblTipoAmort.TabIndex = 67
        '
        'LblVolcar
        '
        Me.LblVolcar.Location = New System.Drawing.Point(43, 18)
        Me.LblVolcar.Name = "LblVolcar"
        Me.LblVolcar.Size = New System.Drawing.Size(74, 13)
        Me.LblVolcar.TabIndex = 41
        Me.LblVolcar.Text = "Copiar todo"
        '
        'BtnMover
        '
        Me.BtnMover.Location = New System.Drawing.Point(145, 16)
        Me.BtnMover.Name = "BtnMover"
        Me.BtnMover.Size = New System.Drawing.Size(21, 21)
        Me.BtnMover.TabIndex = 0
        Me.BtnMover.Text = ">"
        '
        'BtnValorResidual
        '
        Me.BtnValorResidual.Location = New System.Drawing.Point(145, 67)
        Me.BtnValorResidual.Name = "BtnValorResidual"
        Me.BtnValorResidual.Size = New System.Drawing.Size(21, 21)
        Me.BtnValorResidual.TabIndex = 5
        Me.BtnValorResidual.Text = ">"
        '
        'BtnTipoAmort
        '
        Me.BtnTipoAmort.Location = New System.Drawing.Point(145, 94)
        Me.BtnTipoAmort.Name = "BtnTipoAmort"
        Me.BtnTipoAmort.Size = New System.Drawing.Size(21, 21)
        Me.BtnTipoAmort.TabIndex = 8
        Me.BtnTipoAmort.Text = ">"
        '
        'BtnTipoAmortTecnica
        '
        Me.BtnTipoAmortTecnica.Location = New System.Drawing.Point(145, 120)
        Me.BtnTipoAmortTecnica.Name = "BtnTipoAmortTecnica"
        Me.BtnTipoAmortTecnica.Size = New System.Drawing.Size(21, 21)
        Me.BtnTipoAmortTecnica.TabIndex = 11
        Me.BtnTipoAmortTecnica.Text = ">"
        '
        'BtnTipoAmortFiscal
        '
        Me.BtnTipoAmortFiscal.Location = New System.Drawing.Point(145, 147)
        Me.BtnTipoAmortFiscal.Name = "BtnTipoAmortFiscal"
        Me.BtnTipoAmortFiscal.Size = New System.Drawing.Size(21, 21)
        Me.BtnTipoAmortFiscal.TabIndex = 14
        Me.BtnTipoAmortFiscal.Text = ">"
        '
        'BtnValorTotal
        '
        Me.BtnValorTotal.Location = New System.Drawing.Point(145, 41)
        Me.BtnValorTotal.Name = "BtnValorTotal"
        Me.BtnValorTotal.Size = New System.Drawing.Size(21, 21)
        Me.BtnValorTotal.TabIndex = 2
        Me.BtnValorTotal.Text = ">"
        '
        'NtbValorResidualActual
        '
        Me.NtbValorResidualActual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorResidualActual.Location = New System.Drawing.Point(41, 67)
        Me.NtbValorResidualActual.Name = "NtbValorResidualActual"
        Me.NtbValorResidualActual.ReadOnly = True
        Me.NtbValorResidualActual.Size = New System.Drawing.Size(100, 21)
        Me.NtbValorResidualActual.TabIndex = 4
        '
        'TxtIdTipoAmortActual
        '
        Me.TxtIdTipoAmortActual.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIdTipoAmortActual.Location = New System.Drawing.Point(41, 94)
        Me.TxtIdTipoAmortActual.Name = "TxtIdTipoAmortActual"
        Me.TxtIdTipoAmortActual.ReadOnly = True
        Me.TxtIdTipoAmortActual.Size = New System.Drawing.Size(100, 21)
        Me.TxtIdTipoAmortActual.TabIndex = 7
        Me.TxtIdTipoAmortActual.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'NtbValorTotalRevalActual
        '
        Me.NtbValorTotalRevalActual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorTotalRevalActual.Location = New System.Drawing.Point(41, 41)
        Me.NtbValorTotalRevalActual.Name = "NtbValorTotalRevalActual"
        Me.NtbValorTotalRevalActual.ReadOnly = True
        Me.NtbValorTotalRevalActual.Size = New System.Drawing.Size(100, 21)
        Me.NtbValorTotalRevalActual.TabIndex = 1
        '
        'TxtIDTipoAmortTecnicaActual
        '
        Me.TxtIDTipoAmortTecnicaActual.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDTipoAmortTecnicaActual.Location = New System.Drawing.Point(41, 120)
        Me.TxtIDTipoAmortTecnicaActual.Name = "TxtIDTipoAmortTecnicaActual"
        Me.TxtIDTipoAmortTecnicaActual.ReadOnly = True
        Me.TxtIDTipoAmortTecnicaActual.Size = New System.Drawing.Size(100, 21)
        Me.TxtIDTipoAmortTecnicaActual.TabIndex = 10
        Me.TxtIDTipoAmortTecnicaActual.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'TxtIDTipoAmortFiscalActual
        '
        Me.TxtIDTipoAmortFiscalActual.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDTipoAmortFiscalActual.Location = New System.Drawing.Point(41, 147)
        Me.TxtIDTipoAmortFiscalActual.Name = "TxtIDTipoAmortFiscalActual"
        Me.TxtIDTipoAmortFiscalActual.ReadOnly = True
        Me.TxtIDTipoAmortFiscalActual.Size = New System.Drawing.Size(100, 21)
        Me.TxtIDTipoAmortFiscalActual.TabIndex = 13
        Me.TxtIDTipoAmortFiscalActual.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'LblIDTipoAmortFiscal
        '
        Me.LblIDTipoAmortFiscal.Location = New System.Drawing.Point(174, 149)
        Me.LblIDTipoAmortFiscal.Name = "LblIDTipoAmortFiscal"
        Me.LblIDTipoAmortFiscal.Size = New System.Drawing.Size(114, 13)
        Me.LblIDTipoAmortFiscal.TabIndex = 46
        Me.LblIDTipoAmortFiscal.Tag = "IdRec=5193;"
        Me.LblIDTipoAmortFiscal.Text = "Amortización fiscal"
        '
        'CmbTipoAmortFiscal
        '
        CmbTipoAmortFiscal_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoAmortFiscal_DesignTimeLayout.LayoutString")
        Me.CmbTipoAmortFiscal.DesignTimeLayout = CmbTipoAmortFiscal_DesignTimeLayout
        Me.CmbTipoAmortFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoAmortFiscal.DisplayMember = "IDTipoAmortizacion"
        Me.CmbTipoAmortFiscal.Location = New System.Drawing.Point(310, 147)
        Me.CmbTipoAmortFiscal.Name = "CmbTipoAmortFiscal"
        Me.CmbTipoAmortFiscal.SelectedIndex = -1
        Me.CmbTipoAmortFiscal.SelectedItem = Nothing
        Me.CmbTipoAmortFiscal.Size = New System.Drawing.Size(110, 21)
        Me.CmbTipoAmortFiscal.TabIndex = 15
        Me.CmbTipoAmortFiscal.ValueMember = "IDTipoAmortizacion"
        '
        'LblIDTipoAmortTecnica
        '
        Me.LblIDTipoAmortTecnica.Location = New System.Drawing.Point(174, 122)
        Me.LblIDTipoAmortTecnica.Name = "LblIDTipoAmortTecnica"
        Me.LblIDTipoAmortTecnica.Size = New System.Drawing.Size(125, 13)
        Me.LblIDTipoAmortTecnica.TabIndex = 48
        Me.LblIDTipoAmortTecnica.Tag = "IdRec=5191;"
        Me.LblIDTipoAmortTecnica.Text = "Amortización técnica"
        '
        'CmbTipoAmortTecnica
        '
        CmbTipoAmortTecnica_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoAmortTecnica_DesignTimeLayout.LayoutString")
        Me.CmbTipoAmortTecnica.DesignTimeLayout = CmbTipoAmortTecnica_DesignTimeLayout
        Me.CmbTipoAmortTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoAmortTecnica.DisplayMember = "IDTipoAmortizacion"
        Me.CmbTipoAmortTecnica.Location = New System.Drawing.Point(310, 120)
        Me.CmbTipoAmortTecnica.Name = "CmbTipoAmortTecnica"
        Me.CmbTipoAmortTecnica.SelectedIndex = -1
        Me.CmbTipoAmortTecnica.SelectedItem = Nothing
        Me.CmbTipoAmortTecnica.Size = New System.Drawing.Size(110, 21)
        Me.CmbTipoAmortTecnica.TabIndex = 12
        Me.CmbTipoAmortTecnica.ValueMember = "IDTipoAmortizacion"
        '
        'LblFechaReval
        '
        Me.LblFechaReval.Location = New System.Drawing.Point(173, 175)
        Me.LblFechaReval.Name = "LblFechaReval"
        Me.LblFechaReval.Size = New System.Drawing.Size(127, 13)
        Me.LblFechaReval.TabIndex = 50
        Me.LblFechaReval.Tag = "IdRec=5145;"
        Me.LblFechaReval.Text = "Fecha Revalorización"
        '
        'ClbFechaReval
        '
        Me.ClbFechaReval.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaReval.Enabled = False
        Me.ClbFechaReval.Location = New System.Drawing.Point(310, 173)
        Me.ClbFechaReval.Name = "ClbFechaReval"
        Me.ClbFechaReval.ShowDropDown = False
        Me.ClbFechaReval.Size = New System.Drawing.Size(110, 21)
        Me.ClbFechaReval.TabIndex = 16
        '
        'LblValorTotalReval
        '
        Me.LblValorTotalReval.Location = New System.Drawing.Point(173, 43)
        Me.LblValorTotalReval.Name = "LblValorTotalReval"
        Me.LblValorTotalReval.Size = New System.Drawing.Size(121, 13)
        Me.LblValorTotalReval.TabIndex = 51
        Me.LblValorTotalReval.Tag = "IdRec=5632;"
        Me.LblValorTotalReval.Text = "Valor Total Reval. A"
        '
        'NtbValorTotalReval
        '
        Me.NtbValorTotalReval.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorTotalReval.Location = New System.Drawing.Point(310, 41)
        Me.NtbValorTotalReval.Name = "NtbValorTotalReval"
        Me.NtbValorTotalReval.Size = New System.Drawing.Size(110, 21)
        Me.NtbValorTotalReval.TabIndex = 3
        '
        'LblIDTipoAmort
        '
        Me.LblIDTipoAmort.Location = New System.Drawing.Point(174, 96)
        Me.LblIDTipoAmort.Name = "LblIDTipoAmort"
        Me.LblIDTipoAmort.Size = New System.Drawing.Size(133, 13)
        Me.LblIDTipoAmort.TabIndex = 52
        Me.LblIDTipoAmort.Tag = "IdRec=5192;"
        Me.LblIDTipoAmort.Text = "Amortización contable"
        '
        'CmbTipoAmort
        '
        CmbTipoAmort_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoAmort_DesignTimeLayout.LayoutString")
        Me.CmbTipoAmort.DesignTimeLayout = CmbTipoAmort_DesignTimeLayout
        Me.CmbTipoAmort.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoAmort.DisplayMember = "IDTipoAmortizacion"
        Me.CmbTipoAmort.Location = New System.Drawing.Point(310, 94)
        Me.CmbTipoAmort.Name = "CmbTipoAmort"
        Me.CmbTipoAmort.SelectedIndex = -1
        Me.CmbTipoAmort.SelectedItem = Nothing
        Me.CmbTipoAmort.Size = New System.Drawing.Size(110, 21)
        Me.CmbTipoAmort.TabIndex = 9
        Me.CmbTipoAmort.ValueMember = "IDTipoAmortizacion"
        '
        'LblValorResidual
        '
        Me.LblValorResidual.Location = New System.Drawing.Point(174, 69)
        Me.LblValorResidual.Name = "LblValorResidual"
        Me.LblValorResidual.Size = New System.Drawing.Size(101, 13)
        Me.LblValorResidual.TabIndex = 54
        Me.LblValorResidual.Tag = "IdRec=5633;"
        Me.LblValorResidual.Text = "Valor Residual A"
        '
        'NtbValorResidual
        '
        Me.NtbValorResidual.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorResidual.Location = New System.Drawing.Point(310, 67)
        Me.NtbValorResidual.Name = "NtbValorResidual"
        Me.NtbValorResidual.Size = New System.Drawing.Size(110, 21)
        Me.NtbValorResidual.TabIndex = 6
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 221)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(597, 45)
        Me.PnlButtons.TabIndex = 3
        '
        'frmCambios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(597, 266)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de Condiciones"
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        CType(Me.CmbTipoAmortFiscal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoAmortTecnica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoAmort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
