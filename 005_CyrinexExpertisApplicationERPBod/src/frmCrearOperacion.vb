' Dialog that lets the user pick the date and type of a warehouse operation between an origin and
' a destination deposit, then choose whether it is real or planned. The caller sets the properties
' (deposit IDs, preset type and date, GenerandoOrden, display flags) before showing it. On Load,
' CargarDatosControles fills the labels and the type combo from those values, and SettingForm then
' compacts the layout around hidden panels and buttons. Either proposal button runs ValidarDatos,
' which writes the chosen type, date and class back into the properties before closing with OK.
' Option Compare Text makes the string equality tests below case-insensitive.
Option Compare Text

Imports System.ComponentModel

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Public Class frmCrearOperacion
    Inherits FormBase

    ''' <summary>
    ''' ClaseOperacion, TipoOperacion and Fecha are read as presets on Load and are overwritten with
    ''' the user's choices only when the form closes with OK; the deposit IDs are inputs only.
    ''' </summary>
    Protected mClaseOperacion As BdgClaseOperacion
    Protected mTipoOperacion As String
    Protected mFecha As Date
    Protected mIDDepositoOrigen As String
    Protected mIDDepositoDestino As String
    Protected mModoResumido As Boolean
    Protected mblnGenerandoOrden As Boolean
    Protected mCancelarOperacionPlanificada As Boolean
    Protected mblnProponerCantidad As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    Public Property ClaseOperacion() As BdgClaseOperacion
        Get
            Return mClaseOperacion
        End Get
        Set(ByVal Value As BdgClaseOperacion)
            mClaseOperacion = Value
        End Set
    End Property

    Public Property TipoOperacion() As String
        Get
            Return Me.mTipoOperacion
        End Get
        Set(ByVal Value As String)
            Me.mTipoOperacion = Value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return Me.mFecha
        End Get
        Set(ByVal Value As Date)
            Me.mFecha = Value
        End Set
    End Property

    Public Property IDDepositoOrigen() As String
        Get
            Return Me.mIDDepositoOrigen
        End Get
        Set(ByVal Value As String)
            Me.mIDDepositoOrigen = Value
        End Set
    End Property

    Public Property IDDepositoDestino() As String
        Get
            Return Me.mIDDepositoDestino
        End Get
        Set(ByVal Value As String)
            Me.mIDDepositoDestino = Value
        End Set
    End Property

    Public Property TextoBotonPlanificada() As String
        Get
            Return Me.BtnPropuestaPlanificada.Text
        End Get
        Set(ByVal Value As String)
            Me.BtnPropuestaPlanificada.Text = Value
        End Set
    End Property

    Public Property TextoBotonReal() As String
        Get
            Return Me.BtnPropuestaReal.Text
        End Get
        Set(ByVal Value As String)
            Me.BtnPropuestaReal.Text = Value
        End Set
    End Property

    Public Property ModoResumido() As Boolean
        Get
            Return Me.mModoResumido
        End Get
        Set(ByVal Value As Boolean)
            Me.mModoResumido = Value
            ' Hiding the info panel here matters only if done before Load, because SettingForm
            ' checks the panel's visibility once to shrink the frame.
            Me.pnlInfo.Visible = Not Me.mModoResumido
        End Set
    End Property

    Public Property GenerandoOrden() As Boolean
        Get
            Return mblnGenerandoOrden
        End Get
        Set(ByVal Value As Boolean)
            mblnGenerandoOrden = Value
        End Set
    End Property

    Public Property CancelarOperacionPlanificada() As Boolean
        Get
            Return mCancelarOperacionPlanificada
        End Get
        Set(ByVal Value As Boolean)
            mCancelarOperacionPlanificada = Value
            ' Hiding this button makes SettingForm move the real-proposal button into its place.
            Me.BtnPropuestaPlanificada.Visible = Not mCancelarOperacionPlanificada
        End Set
    End Property

    Public Property ProponerCantidad() As Boolean
        Get
            Return mblnProponerCantidad
        End Get
        Set(ByVal value As Boolean)
            ' pnlOFs holds nbxCantidad, so the quantity read through Cantidad is only editable
            ' when this is True.
            pnlOFs.Visible = value
            mblnProponerCantidad = value
        End Set
    End Property

    Public Property Cantidad() As Double
        Get
            Return nbxCantidad.Value
        End Get
        Set(ByVal value As Double)
            nbxCantidad.Value = value
        End Set
    End Property

#End Region

    Protected Overridable Sub frmCrearOperacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer because filling the controls queries business objects; data must
        ' be loaded before SettingForm adjusts the layout.
        If Not DesignMode Then
            CargarDatosControles()
            SettingForm()
        End If
    End Sub

    Protected Overridable Sub SettingForm()
        If Not pnlInfo.Visible Then
            ' The frame is cut at the info panel's top edge and the OF panel moves up into the
            ' freed slot.
            FraMain.Height = pnlInfo.Location.Y
            pnlOFs.Top = pnlInfo.Top
        End If

        If Not BtnPropuestaPlanificada.Visible Then _
            BtnPropuestaReal.Left = BtnPropuestaPlanificada.Left
    End Sub

    Protected Overridable Sub CargarDatosControles()
        ' Fixed-width padding between each translated caption (taken from the label's Tag) and the
        ' value shown after it.
        Dim strConnector As String = Space(15)
        Dim strOpConnector As String = Space(8)

        'Fecha
        If Nz(Me.mFecha, CDate(Nothing)) <> CDate(Nothing) Then
            ' An unset Fecha holds the default Date value, so a caller that passes no date gets
            ' the current date and time.
            Me.cbxFechaOperacion.Value = Me.mFecha
        Else
            Me.cbxFechaOperacion.Value = Now
        End If

        Me.lblOrigen.Text = ExpertisApp.Traslate(lblOrigen.Tag.ToString()) & strConnector & Me.mIDDepositoOrigen
        Me.lblDestino.Text = ExpertisApp.Traslate(lblDestino.Tag.ToString()) & strConnector & Me.mIDDepositoDestino

        ' OR-ing both IDs lets one query return both deposits; with neither ID set the filter is
        ' empty and the type labels are left as designed.
        Dim objFilter As New Filter(FilterUnionOperator.Or)
        If Length(Me.mIDDepositoOrigen) > 0 Then objFilter.Add(New StringFilterItem("IDDeposito", Me.mIDDepositoOrigen))
        If Length(Me.mIDDepositoDestino) > 0 Then objFilter.Add(New StringFilterItem("IDDeposito", Me.mIDDepositoDestino))

        Dim objTipoOpFilter As New Filter
        Dim objEnum As New EnumData(EnumBdgEnums.BdgTipoDeposito)
        If objFilter.Count > 0 Then
            'Recupero los depósitos para luego obtener su tipo
            Dim objDatos As DataTable = New Business.Bodega.BdgDeposito().Filter(objFilter)
            If objDatos.Rows.Count > 0 Then
                Dim strDepositoOrigen As String = String.Empty
                If Length(Me.mIDDepositoOrigen) > 0 Then
                    Dim lstDepositosOrigen As List(Of DataRow) = (From row As DataRow In objDatos Where row("IDDeposito") = Me.mIDDepositoOrigen).ToList
                    If lstDepositosOrigen IsNot Nothing AndAlso lstDepositosOrigen.Count > 0 Then
                        ' Maps the deposit's numeric TipoDeposito to its display text through the
                        ' enum table; First throws if no enum entry has that value.
                        strDepositoOrigen = (From dr As DataRow In objEnum.Table Where dr("Name") = "TipoDeposito" AndAlso dr("Value") = lstDepositosOrigen.First.Item("TipoDeposito")).Select(Function(dr) dr("Text")).ToList.First
                        ' The deposit's type becomes a criterion on the operation type's
                        ' TipoOrigen; TipoDestino is added the same way below, both under the
                        ' filter's default union.
                        objTipoOpFilter.Add(New NumberFilterItem("TipoOrigen", lstDepositosOrigen.First.Item("TipoDeposito")))
                    End If
                End If
                Me.lblTipoOrigen.Text = ExpertisApp.Traslate(Me.lblTipoOrigen.Tag.ToString()) & strOpConnector & strDepositoOrigen

                Dim strDepositoDestino As String = String.Empty
                If Length(Me.mIDDepositoDestino) > 0 Then
                    Dim lstDepositosDestino As List(Of DataRow) = (From row As DataRow In objDatos Where row("IDDeposito") = Me.mIDDepositoDestino).ToList
                    If lstDepositosDestino IsNot Nothing AndAlso lstDepositosDestino.Count > 0 Then
                        strDepositoDestino = (From dr As DataRow In objEnum.Table Where dr("Name") = "TipoDeposito" AndAlso dr("Value") = lstDepositosDestino.First.Item("TipoDeposito")).Select(Function(dr) dr("Text")).ToList.First
                        objTipoOpFilter.Add(New NumberFilterItem("TipoDestino", lstDepositosDestino.First.Item("TipoDeposito")))
                    End If
                End If
                Me.lblTipoDestino.Text = ExpertisApp.Traslate(Me.lblTipoDestino.Tag.ToString()) & strOpConnector & strDepositoDestino
            End If
        End If

        ' Filtro para el combo de los tipos de operacion
        Dim objOpFilter As New Filter
        If mblnGenerandoOrden Then
            ' When generating an order only types flagged RequiereOF are offered, with no deposit
            ' or movement restriction.
            objOpFilter.Add(New BooleanFilterItem("RequiereOF", True))
        Else
            ' An operation type qualifies if either of its sides is unrestricted (null) or it
            ' matches the deposit types found above. For example, with an origin of type 1 and a
            ' destination of type 2, types with TipoOrigen 1 and TipoDestino 2 also qualify.
            Dim objDepositosFilter As New Filter(FilterUnionOperator.Or)
            objDepositosFilter.Add(New IsNullFilterItem("TipoOrigen"))
            objDepositosFilter.Add(New IsNullFilterItem("TipoDestino"))
            ' Added only when a deposit type was found, so with no deposits only the null-side
            ' rule applies.
            If objTipoOpFilter.Count > 0 Then objDepositosFilter.Add(objTipoOpFilter)
            objOpFilter.Add(objDepositosFilter)

            Dim objMvtFilter As New Filter
            ' Movement types up to Entrada, plus Regularizacion, Recepcion and VueltaFabricacion,
            ' are never offered here.
            objMvtFilter.Add(New NumberFilterItem("TipoMovimiento", FilterOperator.GreaterThan, BdgTipoMovimiento.Entrada))
            objMvtFilter.Add(New NumberFilterItem("TipoMovimiento", FilterOperator.NotEqual, BdgTipoMovimiento.Regularizacion))
            objMvtFilter.Add(New NumberFilterItem("TipoMovimiento", FilterOperator.NotEqual, BdgTipoMovimiento.Recepcion))
            objMvtFilter.Add(New NumberFilterItem("TipoMovimiento", FilterOperator.NotEqual, BdgTipoMovimiento.VueltaFabricacion))
            objOpFilter.Add(objMvtFilter)
        End If
        Dim objTiposOp As DataTable = New Business.Bodega.BdgTipoOperacion().Filter(objOpFilter)
        Me.cbxTipoOperacion.DataSource = objTiposOp
        ' Preselects the caller's type; this happens after binding, because setting the value
        ' before the data source exists would have nothing to match.
        If Length(Me.mTipoOperacion) > 0 Then Me.cbxTipoOperacion.Value = Me.mTipoOperacion
    End Sub

    Protected Overridable Sub BtnPropuestaReal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPropuestaReal.Click
        ' Both proposal buttons share ValidarDatos and differ only in the class passed; setting
        ' DialogResult closes the modal form.
        If ValidarDatos(BdgClaseOperacion.Normal) Then DialogResult = DialogResult.OK
    End Sub

    Protected Overridable Sub BtnPropuestaPlanificada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPropuestaPlanificada.Click
        If ValidarDatos(BdgClaseOperacion.Planificada) Then DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Returns False after showing a message when the date or type is missing; only a True result
    ''' copies the combo values into the properties the caller reads.
    ''' </summary>
    Protected Overridable Function ValidarDatos(ByVal ClaseOperacion As BdgClaseOperacion) As Boolean
        If Nz(Me.cbxFechaOperacion.Value, CDate(Nothing)) = CDate(Nothing) Then
            ExpertisApp.GenerateMessage("Debe indicar una Fecha.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        ElseIf Length(Me.cbxTipoOperacion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un Tipo de Operación a Realizar.", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Else
            Me.TipoOperacion = Me.cbxTipoOperacion.Value
            Me.Fecha = Me.cbxFechaOperacion.Value
            Me.ClaseOperacion = ClaseOperacion
            Return True
        End If
    End Function

    Protected Overridable Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cbxFechaOperacion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaOperacion.Validating
        ' Keeps focus in the date box while it is empty, so ValidarDatos's date check is a
        ' backstop.
        e.Cancel = Length(Me.cbxFechaOperacion.Value) = 0
    End Sub

    Private Sub cbxFechaOperacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaOperacion.ValueChanged
        ' Each change is passed through BdgGeneral.CambioFecha via ExecuteTask, and the result
        ' replaces the entered date.
        Me.cbxFechaOperacion.Value = ExpertisApp.ExecuteTask(Of Date, Date)(AddressOf BdgGeneral.CambioFecha, CDate(Me.cbxFechaOperacion.Value))
    End Sub
End Class
