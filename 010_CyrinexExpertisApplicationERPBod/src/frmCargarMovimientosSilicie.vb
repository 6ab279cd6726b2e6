' Option Compare Text makes string comparisons in this file case-insensitive. The form is a dialog
' in which the caller presets Apertura, IDModelo, NIF and SYNOLOR and then reads back the
' validated values with both dates once it closes with OK. On load, LoadData binds the grid to the
' chosen model's movement types and fills the text boxes. The Validated handler then proposes a
' start date that follows the last load recorded in the history table. Choosing another model in
' the search control repeats that chain.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.BodegaSilicie

Public Class frmCargarMovimientosSilicie
    Inherits FormBase
#Region " Campos "
    ''' <summary>
    ''' Switches the whole dialog between opening mode and period mode. It changes the movement-type
    ''' filter, the history lookup and whether an end date is asked for.
    ''' </summary>
    Protected MApertura As Boolean
    Protected MIDModelo As String
    Protected MNIF As String
    ''' <summary>
    ''' Backing field of the SYNOLOR property. BtnAceptar_Click refills it from txtSYNOLOR.
    ''' </summary>
    Protected MCAE As String
    Protected mFechaDesde As Date
    Protected mFechaHasta As Date
#End Region
#Region " Propiedades "
    Public Property Apertura() As Boolean
        Get
            Return MApertura
        End Get
        Set(ByVal Value As Boolean)
            MApertura = Value
        End Set
    End Property
    Public Property IDModelo() As String
        Get
            Return MIDModelo
        End Get
        Set(ByVal Value As String)
            MIDModelo = Value
        End Set
    End Property
    Public Property NIF() As String
        Get
            Return MNIF
        End Get
        Set(ByVal Value As String)
            MNIF = Value
        End Set
    End Property
    Public Property SYNOLOR() As String
        Get
            Return MCAE
        End Get
        Set(ByVal Value As String)
            MCAE = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds one entry per grid row from its IDModeloTipoMovimiento, each created with False. It
    ''' relies on LoadData having bound the grid to a DataTable, which only happens once a model is
    ''' set.
    ''' </summary>
    Public ReadOnly Property IDTipos() As List(Of DataCargarDatos)
        Get
            Dim lista As New List(Of DataCargarDatos)
            For Each row As DataRow In CType(Me.GrdMovimientos.DataSource, DataTable).Select()
                lista.Add(New DataCargarDatos(CStr(row("IDModeloTipoMovimiento")), False))
            Next
            Return lista
        End Get
    End Property
    Public Property FechaDesde() As Date
        Get
            Return mFechaDesde
        End Get
        Set(ByVal Value As Date)
            mFechaDesde = Value
        End Set
    End Property
    Public Property FechaHasta() As Date
        Get
            Return mFechaHasta
        End Get
        Set(ByVal value As Date)
            mFechaHasta = value
        End Set
    End Property

#End Region
#Region " Métodos "

    Protected Overridable Sub LoadData()
        ' With no model the grid stays unbound, but NIF and SYNOLOR are still shown.
        If Not Me.MIDModelo Is Nothing Then
            Dim filtro As New Filter
            filtro.Add("IDModelo", FilterOperator.Equal, Me.MIDModelo)
            ' In opening mode only AmbosMovimientos types are listed. Otherwise the Distinct
            ' operator is applied to the same value.
            If Me.MApertura Then
                filtro.Add("ClaseMovimiento", FilterOperator.Equal, enumBdgClaseMovimiento.AmbosMovimientos)
            Else
                filtro.Add("ClaseMovimiento", FilterOperator.Distinct, enumBdgClaseMovimiento.AmbosMovimientos)
            End If
            Dim dt As DataTable = New BdgModeloTipoMovimiento().Filter(filtro)
            Me.GrdMovimientos.DataSource = dt
            Me.advIDModelo.Value = Me.MIDModelo
            ' This is called directly so that a model preset by the caller also gets its start
            ' date prefilled, as after user entry.
            advIDModelo_Validated(advIDModelo, Nothing)
        End If
        txtNIF.Text = MNIF
        txtSYNOLOR.Text = MCAE
    End Sub

#End Region

#Region " Manejadores de Eventos "

    Protected Overridable Sub frmCargarMovimientosSilicie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then
            Me.LoadData()
            ' Opening mode takes a single date, so the end date controls are hidden.
            Me.cbxFechaHasta.Visible = Not MApertura
            Me.lblFechaHasta.Visible = Not MApertura
        End If
    End Sub

    Protected Overridable Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If [Global].Length(Me.advIDModelo.Value) = 0 Then
            ExpertisApp.GenerateMessage("El campo Modelo es obligatorio.")
        ElseIf [Global].Length(Me.txtNIF.Text) = 0 Then
            ExpertisApp.GenerateMessage("El campo NIF es obligatorio.")
        ElseIf [Global].Length(Me.txtSYNOLOR.Text) = 0 Then
            ExpertisApp.GenerateMessage("El campo SYNOLOR es obligatorio.")
        ElseIf [Global].Nz(Me.cbxFechaDesde.Value, Date.MinValue) = Date.MinValue Then
            ExpertisApp.GenerateMessage("El campo Fecha Desde es obligatorio.")
        ElseIf [Global].Nz(Me.cbxFechaHasta.Value, Date.MinValue) = Date.MinValue And Not MApertura Then
            ExpertisApp.GenerateMessage("El campo Fecha Hasta es obligatorio.")
        Else
            ' The hidden end date is copied from the start date so that FechaHasta equals
            ' FechaDesde in opening mode.
            If MApertura Then Me.cbxFechaHasta.Value = Me.cbxFechaDesde.Value
            Me.MIDModelo = CStr(Me.advIDModelo.Value)
            Me.MNIF = Me.txtNIF.Text
            Me.MCAE = Me.txtSYNOLOR.Text
            Me.mFechaDesde = CDate(Me.cbxFechaDesde.Value)
            Me.mFechaHasta = CDate(Me.cbxFechaHasta.Value)
            ' Fields are written only after every check passes, so the caller reads values from a
            ' dialog that returned OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Protected Overridable Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' For a form shown modally, setting DialogResult ends the dialog without the fields being
        ' updated.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#Region " Advanced Search "

    Protected Overridable Sub advIDModelo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advIDModelo.SelectionChanged
        ' Only the first selected row is used. LoadData then rebinds the grid and reruns the date
        ' lookup.
        MIDModelo = CStr(e.Selected.Rows(0)("IDModelo"))
        Me.LoadData()
    End Sub

    Protected Overridable Sub advIDModelo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDModelo.Validated
        If [Global].Length(Me.advIDModelo.Value) > 0 Then
            Dim dt As DataTable
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDModelo", Me.advIDModelo.Value))
            filtro.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Apertura", Me.MApertura))
            ' Takes the latest FechaHasta loaded for this model with the same Apertura flag from
            ' tbBdgSilicieHistoricoCarga.
            dt = (New DataEngine).Filter("tbBdgSilicieHistoricoCarga", filtro, "MAX(FechaHasta) AS FechaHasta")
            ' With no history, MAX yields a null that Nz maps to Date.MinValue, so the start date
            ' is left as it was.
            If dt.Rows.Count > 0 AndAlso [Global].Nz(dt.Rows(0)("FechaHasta"), Date.MinValue) <> Date.MinValue Then
                ' The new period starts the day after the last one loaded. A last end date on day
                ' N gives a start date on day N+1.
                Me.cbxFechaDesde.Value = CDate(dt.Rows(0)("FechaHasta")).AddDays(1)
            End If
        End If
    End Sub

    Protected Overridable Sub advIDModelo_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIDModelo.OpenningAdvSearch
        ' Keeps the search popup from opening while the control is read-only.
        e.Cancel = advIDModelo.IsReadOnly
    End Sub

    Protected Overridable Sub advIDModelo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDModelo.SetPredefinedFilter
        ' The Or union admits models whose IDClasificacionModelo matches any of the four
        ' classifications. The group is appended to the search's own filter.
        Dim filtro As New Filter(FilterUnionOperator.Or)
        filtro.Add("IDClasificacionModelo", enumBdgClasificacionModelo.DemandaIndependiente)
        filtro.Add("IDClasificacionModelo", enumBdgClasificacionModelo.DescargaForzosa)
        filtro.Add("IDClasificacionModelo", enumBdgClasificacionModelo.Variable)
        filtro.Add("IDClasificacionModelo", enumBdgClasificacionModelo.VariableVigencia)
        e.Filter.Add(filtro)
    End Sub

#End Region

#End Region
End Class
