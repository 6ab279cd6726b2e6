' A dialog that collects what is needed to generate a declaration file: the model, a year, a
' declaration number or a date interval, a month or quarter, an output folder and a grid of model
' parameters. The caller sets PeriodoDeclaracion and ModeloDeclaracion before the form loads,
' because Load reads both: LoadDatos fills the combos for that period type, then
' SettingModeloFichero reads the model row to enable the month or quarter controls and to work out
' mAnual. Changing the year refilters the declaration numbers and reapplies the annual date rules.
' Accepting validates the input, copies the chosen quarter, month and path into fields read back
' through properties, saves edited parameters and returns OK. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.Proxy

Public Class FrmLanzarFichero
    Inherits FormBase

#Region "Declaraciones"

    ''' <summary>
    ''' Set only on accept, to "1T" through "4T", or to Nothing when the quarter buttons are
    ''' disabled.
    ''' </summary>
    Dim StrTrimestre As String
    Dim StrRutaFichero As String
    Dim BlnEscribirEnLinea As Boolean

    ''' <summary>
    ''' IntMes and StrDescMes are assigned only on accept when a month was chosen, so otherwise they
    ''' keep their earlier values (0 and Nothing at first).
    ''' </summary>
    Dim IntMes As Integer
    Dim StrDescMes As String
    Dim IntTrimestre As EnumTrimestreDeclaracion
    ''' <summary>
    ''' Chooses which panel is shown, how the year list is built, the year combo style and which
    ''' validation branch runs.
    ''' </summary>
    Private mPeriodoDeclaracion As enumFichPeriodoDeclaracion
    ''' <summary>
    ''' True only when the model row is neither monthly nor quarterly but is marked annual.
    ''' </summary>
    Private mAnual As Boolean

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

#End Region

#Region "Properties"

    Public WriteOnly Property ModeloDeclaracion() As String
        Set(ByVal Value As String)
            Me.TxtModelo.Text = Value
        End Set
    End Property

    Public WriteOnly Property DescModeloDeclaracion() As String
        Set(ByVal Value As String)
            Me.ULblDescModelo.Text = Value
        End Set
    End Property

    Public ReadOnly Property Año() As Int32
        Get
            Return cmbAnioDeclaracion.Value
        End Get
    End Property

    Public ReadOnly Property NDeclaracionIVA() As Integer
        Get
            Return CmbNDeclaracion.Value
        End Get
    End Property

    Public Property RutaFichero() As String
        Get
            Return (StrRutaFichero)
        End Get
        Set(ByVal Value As String)
            StrRutaFichero = Value
        End Set
    End Property

    Public ReadOnly Property MesDeclaracion() As Integer
        Get
            Return (IntMes)
        End Get
    End Property

    Public ReadOnly Property DescMesDeclaracion() As String
        Get
            Return (StrDescMes)
        End Get
    End Property

    ''' <summary>
    ''' Reads the radio buttons live instead of StrTrimestre, and reports Trimestre1_4T whenever the
    ''' quarter buttons are disabled.
    ''' </summary>
    Public ReadOnly Property TrimestreDeclaracion() As EnumTrimestreDeclaracion
        Get
            If Me.Rbt1T.Enabled Then
                If Me.Rbt1T.Checked = True Then
                    Return (EnumTrimestreDeclaracion.Trimestre1)
                ElseIf Me.Rbt2T.Checked = True Then
                    Return (EnumTrimestreDeclaracion.Trimestre2)
                ElseIf Me.Rbt3T.Checked = True Then
                    Return (EnumTrimestreDeclaracion.Trimestre3)
                ElseIf Me.Rbt4T.Checked = True Then
                    Return (EnumTrimestreDeclaracion.Trimestre4)
                End If
            Else
                Return (EnumTrimestreDeclaracion.Trimestre1_4T)

            End If
        End Get
    End Property

    Public ReadOnly Property TextoTrimestreDeclaracion() As String
        Get
            Return (StrTrimestre)
        End Get
    End Property

    Public ReadOnly Property EscribirEnLinea() As Boolean
        Get
            Return (BlnEscribirEnLinea)
        End Get
    End Property

    Public WriteOnly Property PeriodoDeclaracion() As enumFichPeriodoDeclaracion
        Set(ByVal Value As enumFichPeriodoDeclaracion)
            Me.mPeriodoDeclaracion = Value
        End Set
    End Property

    Public ReadOnly Property FechaDesde() As Date
        Get
            ' Nz turns an empty picker into Date.MinValue, so callers get MinValue rather than a
            ' null.
            Return CType(Nz(Me.cbxFechaDesde.Value, Date.MinValue), Date)
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Return CType(Nz(Me.cbxFechaHasta.Value, Date.MinValue), Date)
        End Get
    End Property

#End Region

#Region "Methods"

    Private Sub SettingsControlesMensuales(ByVal Mensual As Boolean)
        lblPeriodo.Enabled = Mensual
        cmbPeriodo.Enabled = Mensual
    End Sub

    Private Sub SettingsControlesTrimestrales(ByVal Trimestral As Boolean)
        LblTrimestre.Enabled = Trimestral
        Rbt1T.Enabled = Trimestral
        Rbt2T.Enabled = Trimestral
        Rbt3T.Enabled = Trimestral
        Rbt4T.Enabled = Trimestral
    End Sub

    ''' <summary>
    ''' Three cases: for an annual interval model with a year chosen, the dates span the whole year
    ''' (year 2023 gives 1 Jan 2023 to 31 Dec 2023); for an annual model by declarations, the number
    ''' combo is disabled; every other case clears both dates, including each year change on a
    ''' non-annual interval model.
    ''' </summary>
    Private Sub SettingsControlesAnuales(ByVal Anual As Boolean)
        If Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.IntervaloFechas AndAlso Anual AndAlso Length(Me.cmbAnioDeclaracion.Value) > 0 Then
            Me.cbxFechaDesde.Value = New Date(Me.cmbAnioDeclaracion.Value, 1, 1)
            Me.cbxFechaHasta.Value = New Date(Me.cmbAnioDeclaracion.Value, 12, 31)
        ElseIf Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.DeclaracionesRealizadas AndAlso Anual Then
            Me.CmbNDeclaracion.Enabled = False
        Else
            cbxFechaDesde.Value = DBNull.Value
            cbxFechaHasta.Value = DBNull.Value
        End If
    End Sub

    Private Sub SettingsPeriodoDeclaracion()
        Me.pnlNumDeclaracion.Visible = Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.DeclaracionesRealizadas
        Me.pnlFechas.Visible = Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.IntervaloFechas
    End Sub

    Private Sub SettingsAnioDeclaracion()
        If Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.IntervaloFechas Then
            ' An editable combo lets the user type a year beyond the generated list; otherwise the
            ' user must pick a listed year.
            Me.cmbAnioDeclaracion.ComboStyle = Janus.Windows.GridEX.ComboStyle.Combo
        Else
            Me.cmbAnioDeclaracion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        End If
    End Sub

    ''' <summary>
    ''' Must run before SettingModeloFichero: mAnual is still False here, so the LoadNDeclaracion
    ''' call below clears the dates until the model settings are applied.
    ''' </summary>
    Private Sub LoadDatos()

        If Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.DeclaracionesRealizadas Then
            Dim dtAnios As DataTable
            Dim dtNumeros As DataTable

            ' Years and declaration numbers both come from one call, and the numbers are filtered
            ' by year later in LoadNDeclaracion.
            Dim datosDeclaraciones As General.DataDeclaraciones = General.GetAnioPeriodoDeclaracionIVA(-1)
            dtAnios = datosDeclaraciones.AniosDeclaraciones
            dtNumeros = datosDeclaraciones.NDeclaraciones

            Me.cmbAnioDeclaracion.DataSource = dtAnios
            Me.CmbNDeclaracion.DataSource = dtNumeros


            ' Builds a filter such as "Año=2024"; the current year is preselected only if it
            ' already has declarations.
            Dim dr() As DataRow = datosDeclaraciones.AniosDeclaraciones.Select("Año=" & Year(Today))

            If Not dr Is Nothing AndAlso dr.Length > 0 Then
                Me.cmbAnioDeclaracion.Value = Year(Today)
            End If

        ElseIf Me.mPeriodoDeclaracion = enumFichPeriodoDeclaracion.IntervaloFechas Then
            Dim dtAnios As New DataTable()
            Dim dtNew As DataRow
            Dim i As Integer

            dtAnios.Columns.Add("Año")

            ' Lists eleven years, newest first: in 2024 the rows run from 2024 down to 2014.
            For i = Today.Year To Today.Year - 10 Step -1
                dtNew = dtAnios.NewRow
                dtNew("Año") = i
                dtAnios.Rows.Add(dtNew)
            Next

            ' Marks the built rows as unchanged before binding.
            dtAnios.AcceptChanges()

            Me.cmbAnioDeclaracion.DataSource = dtAnios
        End If

        LoadNDeclaracion()
        LoadPeriodos()

        Me.TxtRutaFichero.Text = Me.StrRutaFichero

        General.ComponerDatos(Me.TxtModelo.Text, Me.GrdParametros)

        ' Hides the grid when the model has no parameters, whether or not a table was bound.
        If Me.GrdParametros.DataSource Is Nothing OrElse Me.GrdParametros.DataSource.rows.count = 0 Then Me.GrdParametros.Visible = False

    End Sub

    ''' <summary>
    ''' Does nothing when no row matches the model, leaving every control as designed.
    ''' </summary>
    Private Sub SettingModeloFichero()
        'SI NO ES GENERAL, ACTUALIZAMOS SI MODELO ES MENSUAL/TRIMESTRAL, TRIMESTRAL O MENSUAL
        Dim dtM As DataTable = New FicherosModelo().Filter(New FilterItem("IDModelo", Me.TxtModelo.Text))
        If Not dtM Is Nothing AndAlso dtM.Rows.Count > 0 Then
            SettingsPeriodoDeclaracion()

            SettingsControlesMensuales(dtM.Rows(0)("Mensual"))
            SettingsControlesTrimestrales(dtM.Rows(0)("Trimestral"))
            ' With Mensual False, Trimestral False and Anual True the result is True; if either
            ' Mensual or Trimestral is True, the result is False whatever Anual says.
            Me.mAnual = If((dtM.Rows(0)("Mensual") OrElse dtM.Rows(0)("Trimestral")) OrElse Not dtM.Rows(0)("Anual"), False, True)
            ' Runs after mAnual is set, so the year-wide dates or the disabled number combo
            ' reflect the model.
            SettingsControlesAnuales(Me.mAnual)

            SettingsAnioDeclaracion()
        End If
    End Sub

    Private Function ValidarDatosModelo() As Boolean
        Select Case Me.mPeriodoDeclaracion
            Case enumFichPeriodoDeclaracion.DeclaracionesRealizadas
                ' The declaration number may be left empty only for annual models, whose number
                ' combo is disabled.
                If Length(Me.cmbAnioDeclaracion.Value) = 0 _
                   OrElse (Length(Me.CmbNDeclaracion.Value) = 0 AndAlso Not Me.mAnual) Then
                    ExpertisApp.GenerateMessage("Modelo por Declaraciones Realizadas. Debe indicar el Año y Número de Declaración.")
                    Return False
                End If
            Case enumFichPeriodoDeclaracion.IntervaloFechas
                If Length(Me.cbxFechaDesde.Value) = 0 _
                   OrElse Length(Me.cbxFechaHasta.Value) = 0 Then
                    ExpertisApp.GenerateMessage("Modelo por Intervalo de Fechas. Debe indicar las Fechas que formarán el intervalo.")
                    Return False
                End If
                ' Both dates must fall in the chosen year: with year 2023, an interval from 1 Dec
                ' 2022 to 31 Jan 2023 is rejected.
                If Length(Me.cmbAnioDeclaracion.Value) <> 0 Then
                    'comprobamos que las fechas del intervalo sean del año declarado
                    Dim strAnoDesde As String = Year(Me.cbxFechaDesde.Value)
                    Dim strAnoHasta As String = Year(Me.cbxFechaHasta.Value)
                    If (strAnoDesde <> Me.cmbAnioDeclaracion.Value) _
                       Or (strAnoHasta <> Me.cmbAnioDeclaracion.Value) Then
                        ExpertisApp.GenerateMessage("El año de la declaración no es correcto.")
                        Return False
                    End If
                End If
        End Select
        ' The branch is chosen by which controls are enabled: month only needs a month, quarter
        ' only needs a checked quarter, and when both are enabled either one is enough.
        If Not Rbt1T.Enabled AndAlso Me.cmbPeriodo.Enabled AndAlso Length(Me.cmbPeriodo.Value) = 0 Then
            ExpertisApp.GenerateMessage("El modelo seleccionado es mensual. Debe indicar el período a declarar.")
            Return False
        ElseIf Rbt1T.Enabled AndAlso Not Me.cmbPeriodo.Enabled _
            AndAlso (Not Rbt1T.Checked AndAlso Not Rbt2T.Checked AndAlso Not Rbt3T.Checked AndAlso Not Rbt4T.Checked) Then
            ExpertisApp.GenerateMessage("El modelo seleccionado es trimestral. Debe indicar el trimestre a declarar.")
            Return False
        ElseIf Me.cmbPeriodo.Enabled AndAlso Rbt1T.Enabled AndAlso (Length(Me.cmbPeriodo.Value) = 0 AndAlso (Not Rbt1T.Checked AndAlso Not Rbt2T.Checked AndAlso Not Rbt3T.Checked AndAlso Not Rbt4T.Checked)) Then
            ExpertisApp.GenerateMessage("El modelo seleccionado es mensual/trimestral. Debe indicar el período/trimestre a declarar.")
            Return False
        End If
        Return True
    End Function

    Private Sub GrabarParametros()
        Dim dtParam As System.Data.DataTable = CType(GrdParametros.DataSource, DataTable)
        Dim BEParam As FicheroParametros

        If Not dtParam Is Nothing Then
            If dtParam.Rows.Count > 0 Then
                ' Saving happens when any row is Modified. Then the whole table is passed to
                ' Update.
                If Not dtParam.GetChanges(DataRowState.Modified) Is Nothing Then
                    BEParam = New FicheroParametros

                    BEParam.Update(dtParam)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the filter first so that an empty year shows every declaration number, then limits
    ''' the list to the selected year's rows.
    ''' </summary>
    Private Sub LoadNDeclaracion()
        If Not Me.CmbNDeclaracion.DataSource Is Nothing Then
            CType(Me.CmbNDeclaracion.DataSource, DataTable).DefaultView.RowFilter = ""

            If Length(Me.cmbAnioDeclaracion.Value) > 0 Then
                CType(Me.CmbNDeclaracion.DataSource, DataTable).DefaultView.RowFilter = "Año=" & Me.cmbAnioDeclaracion.Value
            End If
        End If
        ' Reapplied on every year change, so annual interval dates follow the newly chosen year.
        SettingsControlesAnuales(Me.mAnual)
    End Sub

    Private Sub LoadPeriodos()
        Dim cmb As EnumData

        ' Month choices come from the enum data "enumcaMesAño"; the selected value becomes IntMes
        ' and the shown text becomes StrDescMes.
        cmb = New EnumData("enumcaMesAño")

        Me.cmbPeriodo.DataSource = cmb.EnumView
    End Sub

#End Region

#Region "Events"

    Private Sub FrmLanzarFichero_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data loading is skipped in the designer; the model settings are applied after the data
        ' because they read the year and the combos.
        If Not Me.DesignMode Then
            Me.LoadDatos()

            Me.SettingModeloFichero()
        End If
    End Sub

    Private Sub cmbAnioDeclaracion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnioDeclaracion.ValueChanged
        Me.LoadNDeclaracion()
    End Sub

    Private Sub BtnRutaFich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRutaFich.Click
        Me.FolderDialog.SelectedPath = Me.TxtRutaFichero.Text

        ' If the dialog is cancelled, the typed path stays as it was.
        If Me.FolderDialog.ShowDialog = DialogResult.OK Then
            Me.TxtRutaFichero.Text = Me.FolderDialog.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Only warns and does not cancel focus changes; ValidarDatosModelo does not check the order of
    ''' the dates again.
    ''' </summary>
    Private Sub cbxFechaDesde_Hasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaHasta.Validated, cbxFechaDesde.Validated
        If Length(cbxFechaDesde.Value) > 0 _
           AndAlso Length(cbxFechaHasta.Value) > 0 _
           AndAlso cbxFechaDesde.Value > cbxFechaHasta.Value Then
            ExpertisApp.GenerateMessage("Fecha Desde debe ser anterior a Fecha Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub rbtTrimestres_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Together with cmbPeriodo_ValueChanged, this keeps a month and a quarter from being
        ' chosen at once.
        If Length(Me.cmbPeriodo.Value) > 0 Then Me.cmbPeriodo.Value = DBNull.Value
    End Sub

    Private Sub cmbPeriodo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeriodo.ValueChanged
        If Length(Me.cmbPeriodo.Value) > 0 Then
            Me.Rbt1T.Checked = False
            Me.Rbt2T.Checked = False
            Me.Rbt3T.Checked = False
            Me.Rbt4T.Checked = False
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' A year and a path are required before any model validation runs.
        If Length(Me.cmbAnioDeclaracion.Value) > 0 AndAlso Length(Me.TxtRutaFichero.Text) > 0 Then
            If Me.ValidarDatosModelo Then

                If Me.Rbt1T.Enabled Then
                    If Me.Rbt1T.Checked = True Then
                        StrTrimestre = "1T"
                    ElseIf Me.Rbt2T.Checked = True Then
                        StrTrimestre = "2T"
                    ElseIf Me.Rbt3T.Checked = True Then
                        StrTrimestre = "3T"
                    ElseIf Me.Rbt4T.Checked = True Then
                        StrTrimestre = "4T"
                    End If
                Else
                    StrTrimestre = Nothing
                End If

                ' When no month is chosen, IntMes and StrDescMes keep their previous values.
                If Me.cmbPeriodo.Enabled AndAlso Length(Me.cmbPeriodo.Value) > 0 Then
                    IntMes = Me.cmbPeriodo.Value
                    StrDescMes = Me.cmbPeriodo.Text
                End If

                StrRutaFichero = Me.TxtRutaFichero.Text

                ' Parameters are saved only after validation passes and before DialogResult closes
                ' the modal dialog.
                GrabarParametros()

                Me.DialogResult = DialogResult.OK
            End If
        Else
            ExpertisApp.GenerateMessage("Debe indicar el Año Declaración y la Ruta donde se generará el fichero.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Nothing is stored or saved, so the result fields keep their earlier values.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

End Class
