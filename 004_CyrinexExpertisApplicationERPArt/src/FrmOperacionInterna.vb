' Edits the time, unit, crew and cycle parameters of one internal routing operation and shows a
' live breakdown of its preparation, execution and labour cost. The operation is either the base
' Ruta row or the RutaAlternativo row for a centre. The caller sets the ids and the
' MBlnAlternativa and MBlnActualizar flags before showing the form. On load it reads the centre's
' rates and performance, the article's default minimum lot and the currency, then copies the
' operation row from Dt into the controls while MBlnInitVar keeps most handlers and the cost
' calculation inert. Each Validated handler writes its control back into Dt.Rows(0), and
' cost-relevant ones call ActualizarCoste, which picks the per-unit or the cycle formula from
' ChkCiclo. Accepting checks the required units and passes Dt to the matching entity's Update.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.GD

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

#End Region

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1307")> _
Partial Public Class FrmOperacionInterna

#Region "Atributos y Tipos Estructurados"

#Region "Estructuras"

   ''' <summary>
   ''' Rates read from the centre row in LoadDatos for preparation, execution and labour. They are
   ''' multiplied by times in both cost formulas, and they stay at zero when no centre is given or
   ''' found, which makes every cost zero.
   ''' </summary>
   Private Structure StTasas
      Dim dblTasaPreparacion As Double
      Dim dblTasaEjecucion As Double
      Dim dblTasaMO As Double
   End Structure

   ''' <summary>
   ''' Decimal counts and abbreviation of the currency returned by Moneda.ObtenerMonedaA.
   ''' lngNDecimalesPrec is the precision handed to xRound for rates and costs. dblAbreviatura,
   ''' despite its prefix, holds the text appended to the rate, cost and total labels.
   ''' </summary>
   Private Structure StMoneda
      Dim lngNDecimalesPrec As Long
      Dim lngNDecimalesImp As Long
      Dim dblAbreviatura As String
   End Structure

   ''' <summary>
   ''' Result of CosteOperacionInterna. It holds the times after TiempoOperacion, the rates, the
   ''' three cost parts, the minimum lot actually applied and the rounded total. While MBlnInitVar
   ''' is set it comes back with every value at zero.
   ''' </summary>
   Private Structure StValores
      Dim dblTiempoPrep As Double
      Dim dblTiempoEjec As Double
      Dim dblTiempoMo As Double
      Dim StValorTasas As StTasas
      Dim dblCostePrep As Double
      Dim dblCosteEjec As Double
      Dim dblCosteMO As Double
      Dim dblLoteMinimo As Double
      Dim dblTotal As Double
   End Structure

#End Region

#Region "Constantes"

   ''' <summary>
   ''' Display format with group separators and at least two, at most eight decimals, so 1234.5
   ''' shows as 1,234.50, with separators following the current culture.
   ''' </summary>
   Private Const FMT As String = "#,0.00######"

   ''' <summary>
   ''' Decimal places kept for the times returned by CosteOperacionInterna, so one second expressed
   ''' in hours (1/3600) still shows as 0.00027778.
   ''' </summary>
   Private Const lngNDecimalesTiempo As Long = 8

#End Region

   'Variables de control del coste de la operacion
   Private MStTasas As StTasas
   Private MStMoneda As StMoneda

   ''' <summary>
   ''' Row being edited: the Ruta row for MLngIdRutaOp, or the RutaAlternativo row for that
   ''' operation and MStrIDCentro. The handlers read and write Dt.Rows(0), so they rely on LoadDatos
   ''' having found a row. CmdOk_Click hands the whole table to Update.
   ''' </summary>
   Private Dt As New DataTable

   ''' <summary>
   ''' True edits the alternative routing for MStrIDCentro instead of the base routing, which
   ''' changes the table loaded, the permissions checked and the entity that saves.
   ''' </summary>
   Public MBlnAlternativa As Boolean
   ''' <summary>
   ''' Passed to ActualizarCampos at load; False disables the time, unit, factor and cycle inputs so
   ''' the operation is shown without editing.
   ''' </summary>
   Public MBlnActualizar As Boolean
   ''' <summary>
   ''' Primary key of the routing operation; in alternative mode it is also the IDRutaOp filter
   ''' value for the alternative row.
   ''' </summary>
   Public MLngIdRutaOp As Long

   ' Contexto de la operación
   Private MStrIDCentro As String
   Private MStrDescCentro As String
   Private MStrIDArticulo As String

   ' Otras variables
   Private MBlnInitVar As Boolean      ' Esta variable se utilizara para controlar que no 
   ' se produzcan entradas en la validacion de los 
   ' controles
   Private MBlnCambio As Boolean       ' Esta variable controla cuándo se está realizandon
   ' un cambio en los controles para que no vuelva a
   ' entrar en cambios
   Private MDblFactorTiempo As Double
   ''' <summary>
   ''' Minimum lot from the article's default ArticuloAlmacen row. It is zero when there is none,
   ''' and the cost code then treats it as 1.
   ''' </summary>
   Private MDblLoteMinimo As Double
   ''' <summary>
   ''' Centre performance percentage, forced to 100 when missing or zero, and used as the fallback
   ''' when the operation's own performance is blank or not positive.
   ''' </summary>
   Private MDblRendimiento As Double
   Private MStrIDUDInterna As String

#End Region

#Region "Constructor"

   Public Sub New()
      MyBase.New()
      InitializeComponent()
   End Sub

#End Region

#Region "Propiedades"

   Public Property IDArticulo() As String
      Get
         Return MStrIDArticulo
      End Get
      Set(ByVal Value As String)
         MStrIDArticulo = Value
      End Set
   End Property

   Public Property IDCentro() As String
      Get
         Return MStrIDCentro
      End Get
      Set(ByVal Value As String)
         MStrIDCentro = Value
      End Set
   End Property

   Public Property DescCentro() As String
      Get
         Return MStrDescCentro
      End Get
      Set(ByVal Value As String)
         MStrDescCentro = Value
      End Set
   End Property

   Public Property IDRutaOp() As Long
      Get
         Return MLngIdRutaOp
      End Get
      Set(ByVal Value As Long)
         MLngIdRutaOp = Value
      End Set
   End Property

   Public WriteOnly Property IDUDInterna() As String
      Set(ByVal Value As String)
         MStrIDUDInterna = Value
      End Set
   End Property

#End Region

#Region "Métodos Privados"

#Region "Funcionalidad principal"

   ''' <summary>
   ''' Formats and enum lists are set before LoadDatos so the combos already have their lists when
   ''' values are assigned. Permissions are applied last, over frames that already hold the loaded
   ''' data.
   ''' </summary>
   Private Sub FrmOperacionInterna_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      LoadFormato()
      LoadEnums()
      LoadDatos()
      LoadPermisos()
   End Sub

   ''' <summary>
   ''' Only the time inputs get FMT; the factor, performance and lot boxes keep their designer
   ''' format.
   ''' </summary>
   Private Sub LoadFormato()
      '   Formateo de caracteres
      NtbTiempoPrep.FormatString = FMT
      NtbCantidadTiempo.FormatString = FMT
      NtbCantidadTiempo100.FormatString = FMT
      NtbTiempoEjecUnit.FormatString = FMT
      NtbTiempoCiclo.FormatString = FMT
   End Sub

   ''' <summary>
   ''' All four time-unit combos share the enumorTiempo list, so their values are the enum integers
   ''' that FactorTiempo and the Dt unit columns work with.
   ''' </summary>
   Private Sub LoadEnums()
      'Se cargan las listas 
      CmbUdTiempoPrep.DataSource = New EnumData("enumorTiempo")
      CmbUdTiempoEjec.DataSource = New EnumData("enumorTiempo")
      CmbUdTiempo.DataSource = New EnumData("enumorTiempo")
      CmbUDTiempoCiclo.DataSource = New EnumData("enumorTiempo")
   End Sub
   ''' <summary>
   ''' Gathers the context before the operation row so the final cost refresh has all its inputs:
   ''' centre rates and performance, the article's minimum lot and the currency. It then loads the
   ''' row into the controls with MBlnInitVar raised and applies visibility and enabling.
   ''' </summary>
   Private Sub LoadDatos()
      Dim DtMon As DataTable
      Dim DtCentro As DataTable, DtArticuloCentro As DataTable
      Dim BeMonedaA As Moneda
      Dim BeRuta As Ruta, BeCentro As Centro, BeArticuloCentro As ArticuloAlmacen
      Dim BeRutaAlternativa As RutaAlternativo
      Dim Fil As Filter

      ' Only a non-empty centre id is looked up; otherwise the rates stay at zero.
      If Length(MStrIDCentro) > 0 Then
         BeCentro = New Centro
         DtCentro = BeCentro.SelOnPrimaryKey(MStrIDCentro)
         If Not DtCentro Is Nothing AndAlso DtCentro.Rows.Count > 0 Then
            MDblRendimiento = Nz(DtCentro.Rows(0).Item("Rendimiento"), 0)
            ' A centre row storing zero performance is treated as 100, so the fallback later used
            ' in TxtRendimiento_Validated is never zero.
            If MDblRendimiento = 0 Then MDblRendimiento = 100
            MStTasas.dblTasaPreparacion = Nz(DtCentro.Rows(0).Item("TasaPreparacionA"), 0)
            MStTasas.dblTasaEjecucion = Nz(DtCentro.Rows(0).Item("TasaEjecucionA"), 0)
            MStTasas.dblTasaMO = Nz(DtCentro.Rows(0).Item("TasaManoObraA"), 0)
         End If
      End If
      ' Without a centre or centre row, the performance is also taken as 100.
      If MDblRendimiento = 0 Then MDblRendimiento = 100
      TxtCentro.Text = MStrIDCentro & "   " & MStrDescCentro

      If Length(MStrIDArticulo) > 0 Then
         BeArticuloCentro = New ArticuloAlmacen
         Fil = New Filter
         Fil.Add("IDArticulo", FilterOperator.Equal, MStrIDArticulo, FilterType.String)
         ' Predeterminado = 1 selects the article's default warehouse rows, and only the first
         ' returned row supplies the minimum lot.
         Fil.Add("Predeterminado", FilterOperator.Equal, 1)
         DtArticuloCentro = BeArticuloCentro.Filter(Fil, Nothing, Nothing)
         If Not DtArticuloCentro Is Nothing AndAlso DtArticuloCentro.Rows.Count > 0 Then
            MDblLoteMinimo = Nz(DtArticuloCentro.Rows(0).Item("LoteMinimo"), 0)
         End If
      End If

      BeMonedaA = New Moneda
      ' The currency A row supplies the decimal counts and the abbreviation. If no row comes back,
      ' the labels keep their designer text and MStMoneda keeps its default values.
      DtMon = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)
      If Not DtMon Is Nothing AndAlso DtMon.Rows.Count > 0 Then
         MStMoneda.lngNDecimalesPrec = DtMon.Rows(0).Item("NDecimalesPrec")
         MStMoneda.lngNDecimalesImp = DtMon.Rows(0).Item("NDecimalesImp")
         MStMoneda.dblAbreviatura = DtMon.Rows(0).Item("Abreviatura") & System.DBNull.Value.ToString()
         Me.lblTasa.Text += " (" & MStMoneda.dblAbreviatura & ")"
         Me.lblCoste.Text += " (" & MStMoneda.dblAbreviatura & ")"
      End If
      ' Carga de los datos de la operacion
      BeRuta = New Ruta
      ' In alternative mode this result only feeds the operation code and description shown in
      ' TxtOperacion; the editable row is then replaced by the RutaAlternativo filter below.
      Dt = BeRuta.SelOnPrimaryKey(MLngIdRutaOp)
      If Dt.Rows.Count > 0 Then
         TxtOperacion.Text = Dt.Rows(0).Item("IdOperacion") & "      " & Dt.Rows(0).Item("DescOperacion")
      End If
      If MBlnAlternativa Then
         BeRutaAlternativa = New RutaAlternativo
         Fil = New Filter
         Fil.Add("IDRutaOp", FilterOperator.Equal, MLngIdRutaOp, FilterType.Numeric)
         Fil.Add("IDCentro", FilterOperator.Equal, MStrIDCentro, FilterType.String)
         Dt = BeRutaAlternativa.Filter(Fil, Nothing, Nothing)
      End If
      If Dt.Rows.Count > 0 Then
         ' Raising the flag makes CosteOperacionInterna and most Validated handlers inert while
         ' controls are filled. Setting ChkCiclo still fires its CheckedChanged handler, which
         ' writes Ciclo back into the same row.
         MBlnInitVar = True
         CmbUdTiempoPrep.Value = Dt.Rows(0).Item("UdTiempoPrep")
         NtbTiempoPrep.Value = Dt.Rows(0).Item("TiempoPrep")
         CmbUdTiempo.Value = Dt.Rows(0).Item("UdTiempo")
         NtbCantidadTiempo.Value = Dt.Rows(0).Item("cantidadtiempo")
         NtbCantidadTiempo100.Value = Dt.Rows(0).Item("cantidadtiempo100")
         NtbFactorHombre.Value = Dt.Rows(0).Item("FactorHombre")
         NtbTiempoEjecUnit.Value = Dt.Rows(0).Item("TiempoEjecUnit")
         CmbUdTiempoEjec.Value = Dt.Rows(0).Item("UDTiempoEjec")
         CmbUDProduccion.Value = Dt.Rows(0).Item("IDUDProduccion")
         NtbFactorProduccion.Value = Dt.Rows(0).Item("FactorProduccion")
         ChkCiclo.Checked = Dt.Rows(0).Item("Ciclo")
         NtbTiempoCiclo.Value = Dt.Rows(0).Item("TiempoCiclo")
         CmbUDTiempoCiclo.Value = Dt.Rows(0).Item("UDTiempoCiclo")
         NtbSolapePor.Value = Dt.Rows(0).Item("SolapePor")
         NtbLoteSolape.Value = Dt.Rows(0).Item("SolapeLote")
         NtbLoteCiclo.Value = Dt.Rows(0).Item("LoteCiclo")
         NtbRendimiento.Value = Dt.Rows(0).Item("Rendimiento")
         ' When the stored performance is zero only the control shows the centre value; Dt keeps
         ' zero until TxtRendimiento_Validated writes the box back.
         If Dt.Rows(0).Item("Rendimiento") = 0 Then NtbRendimiento.Value = MDblRendimiento
         ntbOcupacionMaq.Value = Dt.Rows(0).Item("OcupacionMaquina")
         MBlnInitVar = False
      Else   ' Para el caso de que no exista la operación, se cargarán unos valores por defecto
         ' No row found: the four unit combos default to hours and Dt is left without rows.
         CmbUdTiempoPrep.Value = CInt(enumorTiempo.Horas)
         CmbUdTiempo.Value = CInt(enumorTiempo.Horas)
         CmbUdTiempoEjec.Value = CInt(enumorTiempo.Horas)
         CmbUDTiempoCiclo.Value = CInt(enumorTiempo.Horas)
      End If
      ' Shows the centre's performance as a reference beside the operation-level value in
      ' NtbRendimiento.
      lblRendimiento.Text = MDblRendimiento

      ' ActivaDesactivaCampos ends in ActualizarCoste. MBlnInitVar is already False here, so this
      ' call fills the cost frame with the loaded values. Any refresh triggered while the flag was
      ' set got an empty result from CosteOperacionInterna.
      ActivaDesactivaCampos(ChkCiclo.Checked)
      ' Como estamos en una ruta normal, en el momento que se cargue el formulario, se activa el frame de fabricación
      ActualizarCampos(MBlnActualizar)
   End Sub

   ''' <summary>
   ''' The permission lookup uses the name of the entity type the row was loaded from. A denied
   ''' modification is handed to BloquearInformacion for the header, internal-operation and
   ''' production-unit frames.
   ''' </summary>
   Private Sub LoadPermisos()
      Dim oPermiso As DataRestriccionesEntidad
      If MBlnAlternativa Then
         oPermiso = GetPermisosEntidad(GetType(Cyrinex.Expertis.Business.Negocio.RutaAlternativo).Name)
      Else
         oPermiso = GetPermisosEntidad(GetType(Cyrinex.Expertis.Business.Negocio.Ruta).Name)
      End If

      BloquearInformacion(Me.FrameCabecera, oPermiso.DenegadoModificacion)
      BloquearInformacion(Me.FrameInterna, oPermiso.DenegadoModificacion)
      BloquearInformacion(Me.FrameUdProduccion, oPermiso.DenegadoModificacion)
   End Sub

   ''' <summary>
   ''' Puts every cost label at zero; ActualizarCosteOperacionCiclo calls this first and then
   ''' overwrites each label with cycle figures.
   ''' </summary>
   Private Sub LimpiarFrameCoste()
      Me.lblTiempoPrepOp.Text = Format(0, FMT)
      Me.lblTiempoEjec.Text = Format(0, FMT)
      Me.lblTiempoMO.Text = Format(0, FMT)
      Me.lblTasaPrep.Text = Format(0, FMT)
      Me.lblTasaEjec.Text = Format(0, FMT)
      Me.lblTasaMO.Text = Format(0, FMT)
      Me.lblCostePrep.Text = Format(0, FMT)
      Me.lblCosteEjec.Text = Format(0, FMT)
      Me.lblCosteMO.Text = Format(0, FMT)
      ' The lot shown falls back to 1 when MDblLoteMinimo is not positive, in line with
      ' CosteOperacionInterna turning a zero lot into 1.
      Me.lblLoteMinimo.Text = "(Lote Mínimo = " & Format(IIf(Me.MDblLoteMinimo > 0, Me.MDblLoteMinimo, 1), FMT) & ")"
      Me.lblTotal.Text = "0 " & Me.MStMoneda.dblAbreviatura
   End Sub

   ''' <summary>
   ''' Swaps the per-unit inputs for the cycle inputs and recomputes the costs, because
   ''' ActualizarCoste chooses its formula from ChkCiclo.
   ''' </summary>
   Private Sub ActivaDesactivaCampos(ByVal blnCiclo As Boolean)
      ' sólo los ocultamos, porque puede que podamos volver de ciclo y los datos se habrán perdido
      NtbTiempoEjecUnit.Visible = Not blnCiclo
      lblTiempoEjecUnit.Visible = Not blnCiclo
      NtbCantidadTiempo.Visible = Not blnCiclo
      lblCantidadTiempo.Visible = Not blnCiclo
      NtbCantidadTiempo100.Visible = Not blnCiclo
      lblCantidadTiempo100.Visible = Not blnCiclo
      Lbl100.Visible = Not blnCiclo
      CmbUdTiempoEjec.Visible = Not blnCiclo
      lblUdTiempoEjec.Visible = Not blnCiclo
      CmbUdTiempo.Visible = Not blnCiclo
      lblUdTiempo.Visible = Not blnCiclo
      NtbTiempoCiclo.Visible = blnCiclo
      lblTiempoCiclo.Visible = blnCiclo
      CmbUDTiempoCiclo.Visible = blnCiclo
      lblUDTiempoCiclo.Visible = blnCiclo
      NtbLoteCiclo.Visible = blnCiclo
      ActualizarCoste()
   End Sub
   ''' <summary>
   ''' Enables or disables the editable inputs together and never touches visibility, so it combines
   ''' freely with ActivaDesactivaCampos.
   ''' </summary>
   Private Sub ActualizarCampos(ByVal blnTipo As Boolean)
      ' Operacion interna
      NtbTiempoPrep.Enabled = blnTipo
      ntbOcupacionMaq.Enabled = blnTipo
      CmbUdTiempoPrep.Enabled = blnTipo
      NtbTiempoPrep.Enabled = blnTipo
      CmbUdTiempo.Enabled = blnTipo
      NtbFactorHombre.Enabled = blnTipo
      NtbTiempoEjecUnit.Enabled = blnTipo
      CmbUdTiempoEjec.Enabled = blnTipo
      CmbUDProduccion.Enabled = blnTipo
      NtbFactorProduccion.Enabled = blnTipo
      ChkCiclo.Enabled = blnTipo
      CmbUdTiempo.Enabled = blnTipo
      NtbTiempoCiclo.Enabled = blnTipo
      CmbUDTiempoCiclo.Enabled = blnTipo
      NtbSolapePor.Enabled = blnTipo
      NtbLoteSolape.Enabled = blnTipo
      NtbRendimiento.Enabled = blnTipo
      NtbLoteCiclo.Enabled = blnTipo
   End Sub

   ''' <summary>
   ''' Single entry point for refreshing the cost frame, so whichever handler triggers it, the
   ''' formula follows the current state of ChkCiclo.
   ''' </summary>
   Private Sub ActualizarCoste()
      If ChkCiclo.Checked Then
         ActualizarCosteOperacionCiclo()
      Else
         ActualizarCosteOperacion()
      End If
   End Sub

   ''' <summary>
   ''' Per-unit cost: the preparation and unit execution times with their units, the centre rates,
   ''' the minimum lot and the crew factor go to CosteOperacionInterna. Its result is shown as
   ''' returned.
   ''' </summary>
   Private Sub ActualizarCosteOperacion()    ' Caso de los controles que tienen incluidos los costes de producción
      Dim dblFactorHombre As Double
      Dim dblTiempo As Double, dblTiempoEjecUnit As Double
      Dim enumUdTiempo, enumUDTiempoEjec As enumstdUdTiempo
      Dim StValor As StValores

      ' Blank inputs leave the times and crew factor at zero, and blank units keep the hour
      ' default assigned just below.
      If Length(NtbTiempoPrep.Value) Then dblTiempo = NtbTiempoPrep.Value
      If Length(NtbTiempoEjecUnit.Value) Then dblTiempoEjecUnit = NtbTiempoEjecUnit.Value
      enumUdTiempo = enumstdUdTiempo.UDHora ' Para evitar errores se vuelve a asignar las unidades de tiempo
      enumUDTiempoEjec = enumstdUdTiempo.UDHora ' Se asignan las variables porque si no se hace dará error al estar en Nothing
      If Length(CmbUdTiempoPrep.Value) Then enumUdTiempo = CmbUdTiempoPrep.Value
      If Length(CmbUdTiempoEjec.Value) Then enumUDTiempoEjec = CmbUdTiempoEjec.Value
      If Length(NtbFactorHombre.Value) Then dblFactorHombre = NtbFactorHombre.Value
      ' Quantity 1 and performance 0 are passed as fixed values.
      StValor = CosteOperacionInterna(1, dblTiempo, enumUdTiempo, dblTiempoEjecUnit, enumUDTiempoEjec, MStTasas.dblTasaPreparacion, MStTasas.dblTasaEjecucion, MStTasas.dblTasaMO, MDblLoteMinimo, dblFactorHombre, 0)
      lblTiempoPrepOp.Text = Format(StValor.dblTiempoPrep, FMT)
      lblTiempoEjec.Text = Format(StValor.dblTiempoEjec, FMT)
      ' Labour time is displayed as the execution time, matching dblTiempoMo in the result.
      lblTiempoMO.Text = lblTiempoEjec.Text
      lblTasaPrep.Text = Format(StValor.StValorTasas.dblTasaPreparacion, FMT)
      lblTasaEjec.Text = Format(StValor.StValorTasas.dblTasaEjecucion, FMT)
      lblTasaMO.Text = Format(StValor.StValorTasas.dblTasaMO, FMT)
      lblCostePrep.Text = Format(StValor.dblCostePrep, FMT)
      lblCosteEjec.Text = Format(StValor.dblCosteEjec, FMT)
      lblCosteMO.Text = Format(StValor.dblCosteMO, FMT)
      lblLoteMinimo.Text = "(Lote Mínimo = " & Format(StValor.dblLoteMinimo, FMT) & ")"
      lblTotal.Text = Format(StValor.dblTotal, FMT) & " " & MStMoneda.dblAbreviatura
   End Sub

   ''' <summary>
   ''' Cycle cost: preparation still goes through CosteOperacionInterna with execution time zero and
   ''' crew factor 1. Execution and labour are spread over the cycle lot here instead of being
   ''' charged per unit.
   ''' </summary>
   Private Sub ActualizarCosteOperacionCiclo()    ' Caso de los controles que tienen incluidos los costes de producción
      Dim dblTiempo As Double, dblTiempoEjec As Double
      Dim dblLoteCiclo As Double
      Dim dblCosteEjec As Double, dblCosteMO As Double, dblCostePrep As Double
      Dim enumUdTiempo, enumUDTiempoCiclo As enumstdUdTiempo
      Dim StValor As StValores

      LimpiarFrameCoste()

      If Length(NtbTiempoPrep.Value) Then dblTiempo = NtbTiempoPrep.Value
      enumUdTiempo = enumstdUdTiempo.UDHora ' Para evitar errores se vuelve a asignar las unidades de tiempo
      If Length(CmbUdTiempoPrep.Value) Then enumUdTiempo = CmbUdTiempoPrep.Value
      ' With zero execution time the execution and labour parts of this result are zero, so only
      ' its preparation figures and lot are used.
      StValor = CosteOperacionInterna(1, dblTiempo, enumUdTiempo, 0, enumstdUdTiempo.UDHora, MStTasas.dblTasaPreparacion, MStTasas.dblTasaEjecucion, MStTasas.dblTasaMO, MDblLoteMinimo, 1, 0)

      ' The preparation cost is passed through xRound again with the price decimals before it is
      ' displayed and added to the total.
      dblCostePrep = xRound(StValor.dblCostePrep, CInt(Me.MStMoneda.lngNDecimalesPrec))
      lblTiempoPrepOp.Text = Format(StValor.dblTiempoPrep, FMT)
      lblTasaPrep.Text = Format(StValor.StValorTasas.dblTasaPreparacion, FMT)
      lblCostePrep.Text = Format(dblCostePrep, FMT)
      lblLoteMinimo.Text = "(Lote Mínimo = " & Format(StValor.dblLoteMinimo, FMT) & ")"
      ' Los costes asociados a Ejecución y MO se obtienen con un lote diferente
      ' porque el lote afecta a la preparación pero no a la ejecución

      If Length(NtbTiempoCiclo.Value) > 0 Then dblTiempoEjec = NtbTiempoCiclo.Value
      If Length(NtbLoteCiclo.Value) > 0 Then dblLoteCiclo = NtbLoteCiclo.Value
      enumUDTiempoCiclo = enumstdUdTiempo.UDHora
      If Length(CmbUDTiempoCiclo.Value) Then enumUDTiempoCiclo = CmbUDTiempoCiclo.Value
      ' The cycle time goes through TiempoOperacion with its own cycle unit before being spread
      ' over the lot.
      dblTiempoEjec = TiempoOperacion(dblTiempoEjec, enumUDTiempoCiclo)

      ' El tiempo de ejecución para una método de producción en ciclo no se solapan
      ' Con ellos se tarbaja en bloque que no se solapan con nada
      If dblLoteCiclo > 0 Then
         ' Example: a cycle time of 0.5 after TiempoOperacion, execution rate 40 and cycle lot 10
         ' give 0.5 × 40 / 10 = 2. A zero or blank lot gives zero cost instead of dividing.
         dblCosteEjec = (dblTiempoEjec * MStTasas.dblTasaEjecucion) / dblLoteCiclo
      Else
         dblCosteEjec = 0
      End If
      dblCosteEjec = xRound(dblCosteEjec, CInt(MStMoneda.lngNDecimalesPrec))
      lblTiempoEjec.Text = Format(dblTiempoEjec, FMT)
      lblTasaEjec.Text = Format(MStTasas.dblTasaEjecucion, FMT)
      lblCosteEjec.Text = Format(dblCosteEjec, FMT)

      ' para el caso de la mano de obra ...
      If NtbFactorHombre.Value <> 0 Then
         ' Labour time is shown only when a crew factor is set.
         lblTiempoMO.Text = lblTiempoEjec.Text
      Else
         lblTiempoMO.Text = Format(0, FMT)
      End If
      lblTasaMO.Text = Format(MStTasas.dblTasaMO, FMT)
      If dblLoteCiclo > 0 Then
         ' Example: crew factor 2, labour rate 15, cycle time 0.5 and lot 10 give 2 × 15 × 0.5 /
         ' 10 = 1.5.
         dblCosteMO = NtbFactorHombre.Value * MStTasas.dblTasaMO * dblTiempoEjec / dblLoteCiclo
      Else
         dblCosteMO = 0
      End If
      dblCosteMO = xRound(dblCosteMO, CInt(MStMoneda.lngNDecimalesPrec))
      lblCosteMO.Text = Format(dblCosteMO, FMT)
      ' The total adds three parts that were each rounded, whereas the per-unit path rounds the
      ' unrounded sum, so the two can differ in the last decimal.
      lblTotal.Text = Format(dblCostePrep + dblCosteEjec + dblCosteMO, FMT) & " " & MStMoneda.dblAbreviatura
   End Sub

   '******************************************************************************
   '----------------------------------------------------------------------------
   '   CosteOperacionInterna
   '----------------------------------------------------------------------------
   Private Function CosteOperacionInterna(ByVal dblQBuena As Double, _
                                          ByVal dblTiempoPrep As Double, ByVal UdTiempoPrep As enumstdUdTiempo, _
                                          ByVal dblTiempoEjec As Double, ByVal UDTiempoEjec As enumstdUdTiempo, _
                                          ByVal dblTasaPrep As Double, ByVal dblTasaEjec As Double, ByVal dblTasaMO As Double, _
                                          ByVal dblLoteMinimo As Double, ByVal dblFactorHombre As Double, _
                                          ByVal dblRendimiento As Double) As StValores
      ' Returns the StValores for the given times, units and rates. Preparation cost is spread
      ' over the minimum lot, while execution and labour cost are per unit. While MBlnInitVar is
      ' set the structure is returned untouched, with every value zero.
      Dim TiempoPrep As Double
      Dim TiempoEjec As Double
      Dim dblCosteEjecucion As Double, dblCostePreparacion As Double, dblCosteMO As Double

      ' Si no estamos inicializando las variables, se produce este cambio
      If Not MBlnInitVar Then
         ' A zero minimum lot counts as one, so preparation is charged in full and the division is
         ' defined. The substituted 1 is also what comes back in dblLoteMinimo.
         If dblLoteMinimo = 0 Then
            dblLoteMinimo = 1
         End If
         TiempoPrep = TiempoOperacion(dblTiempoPrep, UdTiempoPrep)
         ' Example: if TiempoOperacion yields 2 for preparation, rate 30 and minimum lot 10 give 2
         ' × 30 / 10 = 6.
         dblCostePreparacion = TiempoPrep * dblTasaPrep / dblLoteMinimo
         TiempoEjec = TiempoOperacion(dblTiempoEjec, UDTiempoEjec)
         ' Execution and labour share the same converted time, and labour also multiplies by the
         ' crew factor, so a factor of 0 gives no labour cost. Example: 0.1 × rate 40 = 4, and
         ' factor 2 × rate 15 × 0.1 = 3, for a total of 13 with the preparation above.
         dblCosteEjecucion = TiempoEjec * dblTasaEjec
         dblCosteMO = dblFactorHombre * dblTasaMO * TiempoEjec
         ' Asignamos los valores a la Estructura que se devolverá a la Determinación de Costes
         ' Tiempo de preparación
         CosteOperacionInterna.dblTiempoPrep = xRound(TiempoPrep, lngNDecimalesTiempo)
         CosteOperacionInterna.dblTiempoEjec = xRound(TiempoEjec, lngNDecimalesTiempo)
         CosteOperacionInterna.dblTiempoMo = xRound(TiempoEjec, lngNDecimalesTiempo)
         ' Tasas
         ' - Las tasas se guardan sin redondeo para obtener el máximo número
         '   de decimales. En el caso del coste se redondean porque son costes
         '   que se alojarán en datos económicos
         CosteOperacionInterna.StValorTasas.dblTasaPreparacion = xRound(MStTasas.dblTasaPreparacion, CInt(MStMoneda.lngNDecimalesPrec))
         CosteOperacionInterna.StValorTasas.dblTasaEjecucion = xRound(MStTasas.dblTasaEjecucion, CInt(MStMoneda.lngNDecimalesPrec))
         CosteOperacionInterna.StValorTasas.dblTasaMO = xRound(MStTasas.dblTasaMO, CInt(MStMoneda.lngNDecimalesPrec))
         ' Costes
         CosteOperacionInterna.dblCostePrep = xRound(dblCostePreparacion, CInt(MStMoneda.lngNDecimalesPrec))
         CosteOperacionInterna.dblCosteEjec = xRound(dblCosteEjecucion, CInt(MStMoneda.lngNDecimalesPrec))
         CosteOperacionInterna.dblCosteMO = xRound(dblCosteMO, CInt(MStMoneda.lngNDecimalesPrec))
         ' Lote mínimo
         CosteOperacionInterna.dblLoteMinimo = dblLoteMinimo
         ' Otros valores
         CosteOperacionInterna.dblTotal = xRound(dblCostePreparacion + dblCosteEjecucion + dblCosteMO, CInt(MStMoneda.lngNDecimalesPrec))
      End If
   End Function

   ''' <summary>
   ''' Returns the multiplier that turns a time in the first unit into the second. The first unit is
   ''' expressed in hours and then divided by the hours in the second. Example: (Minutos, Horas)
   ''' gives (1/60)/1 = 1/60, and (Horas, Minutos) gives 1/(1/60) = 60. A unit outside the four
   ''' cases yields zero.
   ''' </summary>
   Private Function FactorTiempo(ByVal LngUDTiempo1 As Long, ByVal LngUDTiempo2 As Long) As Double
      Dim dblFactorHoras As Double

      Select Case LngUDTiempo1
         Case enumorTiempo.Dias
            dblFactorHoras = 24
         Case enumorTiempo.Horas
            dblFactorHoras = 1
         Case enumorTiempo.Minutos
            dblFactorHoras = 1 / 60
         Case enumorTiempo.Segundos
            dblFactorHoras = 1 / 3600
      End Select
      Select Case LngUDTiempo2
         Case enumorTiempo.Dias
            FactorTiempo = dblFactorHoras / 24
         Case enumorTiempo.Horas
            FactorTiempo = dblFactorHoras / 1
         Case enumorTiempo.Minutos
            FactorTiempo = dblFactorHoras / (1 / 60)
         Case enumorTiempo.Segundos
            FactorTiempo = dblFactorHoras / (1 / 3600)
      End Select
   End Function

   ''' <summary>
   ''' Shared by the time-unit and execution-unit combos. It stores the chosen unit in ColumnName,
   ''' or hours when blank, then recomputes the quantity per time unit from the unchanged unit
   ''' execution time. Changing either unit therefore rescales the quantity rather than the time. It
   ''' does nothing while loading.
   ''' </summary>
   Private Sub CambiarDatos(ByRef CmbDatos As Engine.UI.ComboBox, ByVal ColumnName As String)
      Dim blnCampo As Boolean
      Dim dblTiempoEjecUnit As Double

      If Not Me.MBlnInitVar Then
         If Length(CmbDatos.Value) > 0 Then
            Dt.Rows(0).Item(ColumnName) = CLng(CmbDatos.Value)
         Else
            Dt.Rows(0).Item(ColumnName) = enumorTiempo.Horas
            CmbDatos.Value = enumorTiempo.Horas
         End If

         ' No se cambia el factor porque estamos cargando los datos
         If Not Me.MBlnCambio Then
            ' MBlnCambio is held only around the writes to the quantity boxes. The cost refresh
            ' below runs even when another change is already in progress.
            Me.MBlnCambio = True
            If Length(NtbTiempoEjecUnit.Value) > 0 Then
               dblTiempoEjecUnit = NtbTiempoEjecUnit.Value
               Dt.Rows(0).Item("TiempoEjecUnit") = dblTiempoEjecUnit
               If dblTiempoEjecUnit > 0 Then
                  blnCampo = (Length(CmbUdTiempoEjec.Value) > 0) And (Length(CmbUdTiempo.Value) > 0)
                  If blnCampo Then
                     Me.MDblFactorTiempo = FactorTiempo(CmbUdTiempoEjec.Value, CmbUdTiempo.Value)
                     ' Quantity per time unit is the inverse of the unit time expressed in the
                     ' quantity's unit. Example: 2 minutes per piece with quantity in hours gives
                     ' factor 1/60, 2 × 1/60 = 1/30, and 1 / (1/30) = 30 per hour.
                     Dt.Rows(0).Item("cantidadtiempo") = 1 / (dblTiempoEjecUnit * MDblFactorTiempo)
                     NtbCantidadTiempo.Value = Dt.Rows(0).Item("cantidadtiempo")
                     ' The same quantity scaled to 100% performance: with 80 in the performance
                     ' box, 30 × 100 / 80 = 37.5.
                     Dt.Rows(0).Item("cantidadtiempo100") = (1 / (dblTiempoEjecUnit * MDblFactorTiempo)) * 100 / CDbl(NtbRendimiento.Value)
                     NtbCantidadTiempo100.Value = Dt.Rows(0).Item("cantidadtiempo100")
                  End If
               End If
            Else
               Dt.Rows(0).Item("TiempoEjecUnit") = 0
               NtbTiempoEjecUnit.Value = 0
            End If
            Me.MBlnCambio = False
         End If

         ActualizarCoste()
      End If
   End Sub
#End Region

#Region "Eventos de los Controles"

#Region "ComboBox"

   ''' <summary>
   ''' Stores the cycle unit as a number, or hours when blank, then recomputes the costs. Unlike
   ''' most handlers it is not gated by MBlnInitVar.
   ''' </summary>
   Private Sub CmbUDTiempoCiclo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDTiempoCiclo.Validated
      If Len(Me.CmbUDTiempoCiclo.Value) > 0 Then
         Dt.Rows(0).Item("UDTiempoCiclo") = CLng(Me.CmbUDTiempoCiclo.Value)
      Else
         Dt.Rows(0).Item("UDTiempoCiclo") = enumorTiempo.Horas
         CmbUDTiempoCiclo.Value = enumorTiempo.Horas
      End If

      ActualizarCoste()
   End Sub

   Private Sub CmbUdTiempo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempo.Validated
      CambiarDatos(CmbUdTiempo, "UdTiempo")
   End Sub

   ''' <summary>
   ''' Converting the stored preparation time into the newly chosen unit keeps the duration, and so
   ''' the preparation cost, unchanged when only the unit changes.
   ''' </summary>
   Private Sub CmbUdTiempoPrep_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempoPrep.Validated
      Dim dblFactorUDTiempo As Double

      If Not MBlnInitVar Then
         If Length(Me.CmbUdTiempoPrep.Value) > 0 Then
            ' The old unit must still be in Dt here, so the unit column is overwritten only after
            ' the time is scaled. Example: 2 in Horas switched to Minutos gives factor 1/(1/60) =
            ' 60, so 120 minutes.
            dblFactorUDTiempo = FactorTiempo(Me.Dt.Rows(0).Item("UdTiempoPrep"), Me.CmbUdTiempoPrep.Value)
            Me.Dt.Rows(0).Item("TiempoPrep") = Me.Dt.Rows(0).Item("TiempoPrep") * dblFactorUDTiempo
            Me.Dt.Rows(0).Item("UdTiempoPrep") = CLng(Me.CmbUdTiempoPrep.Value)
            Me.NtbTiempoPrep.Value = Me.Dt.Rows(0).Item("TiempoPrep")
         Else
            Me.Dt.Rows(0).Item("UdTiempoPrep") = enumorTiempo.Horas
            Me.CmbUdTiempoPrep.Value = enumorTiempo.Horas
         End If
         ActualizarCoste()
      End If
   End Sub

   Private Sub CmbUdTiempoEjec_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUdTiempoEjec.Validated
      CambiarDatos(CmbUdTiempoEjec, "UDTiempoEjec")
   End Sub

   ''' <summary>
   ''' One Validating handler serves all five combos. Text that matches no list item shows a message
   ''' and cancels, which keeps focus in the combo, so the Validated handlers see only list values
   ''' or blank.
   ''' </summary>
   Private Sub CmbUDProduccion_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbUDProduccion.Validating, CmbUdTiempoPrep.Validating, CmbUdTiempo.Validating, CmbUdTiempoEjec.Validating, CmbUDTiempoCiclo.Validating
      If CType(sender, Engine.UI.ComboBox).NotInList Then
         ExpertisApp.GenerateMessage("No se ha seleccionado un elemento de la lista.|" & "Por favor, escoja uno del listado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ControlChars.CrLf)
         e.Cancel = True
      End If
   End Sub

   ''' <summary>
   ''' A blank production unit is stored as DBNull, and ValidacionUnidadesConDatos rejects it in
   ''' per-unit mode. It does not feed the costs, so no refresh follows.
   ''' </summary>
   Private Sub CmbUDProduccion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUDProduccion.Validated
      If Length(Me.CmbUDProduccion.Value) > 0 Then
         Dt.Rows(0).Item("IDUDProduccion") = CmbUDProduccion.Value
      Else
         Dt.Rows(0).Item("IDUDProduccion") = System.DBNull.Value
      End If
   End Sub

#End Region

#Region "NumericTextBox"
   ''' <summary>
   ''' Blank or non-numeric input becomes zero in both the box and the row. No cost refresh follows,
   ''' as the production factor takes no part in either cost formula.
   ''' </summary>
   Private Sub NtbFactorProduccion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbFactorProduccion.Validated
      Dim blnVacio As Boolean

      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            blnVacio = True
            If Length(NtbFactorProduccion.Value) > 0 Then
               If IsNumeric(NtbFactorProduccion.Value) Then
                  blnVacio = False
                  Dt.Rows(0).Item("FactorProduccion") = CDbl(NtbFactorProduccion.Value)
               End If
            End If
            If blnVacio Then
               NtbFactorProduccion.Value = 0
               Dt.Rows(0).Item("FactorProduccion") = 0
            End If
            Me.MBlnCambio = False
         End If
      End If
   End Sub
   ''' <summary>
   ''' The crew factor feeds labour cost in both formulas, so the cost frame is refreshed after
   ''' storing it. A blank becomes zero.
   ''' </summary>
   Private Sub NtbFactorHombre_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbFactorHombre.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Len(NtbFactorHombre.Value) > 0 Then
               Dt.Rows(0).Item("FactorHombre") = CDbl(NtbFactorHombre.Value)
            Else
               NtbFactorHombre.Value = 0
               Dt.Rows(0).Item("FactorHombre") = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Overlap percentage is only stored, with blank turned into zero; it takes no part in the cost
   ''' formulas, so no refresh follows.
   ''' </summary>
   Private Sub NtbSolapePor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbSolapePor.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(NtbSolapePor.Value) > 0 Then
               Dt.Rows(0).Item("SolapePor") = CDbl(NtbSolapePor.Value)
            Else
               NtbSolapePor.Value = 0
               Dt.Rows(0).Item("SolapePor") = 0
            End If
            Me.MBlnCambio = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' Same pattern for the overlap lot: blank becomes zero, the value goes to SolapeLote, and the
   ''' costs are not refreshed.
   ''' </summary>
   Private Sub NtbLoteSolape_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbLoteSolape.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(NtbLoteSolape.Value) > 0 Then
               Dt.Rows(0).Item("SolapeLote") = CDbl(NtbLoteSolape.Value)
            Else
               NtbLoteSolape.Value = 0
               Dt.Rows(0).Item("SolapeLote") = 0
            End If
            Me.MBlnCambio = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' The cycle lot divides the cycle execution and labour costs, so a change refreshes them. A
   ''' blank becomes zero, which makes those two costs zero.
   ''' </summary>
   Private Sub NtbLoteCiclo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbLoteCiclo.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(NtbLoteCiclo.Value) > 0 Then
               Dt.Rows(0).Item("LoteCiclo") = CDbl(NtbLoteCiclo.Value)
            Else
               NtbLoteCiclo.Value = 0
               Me.Dt.Rows(0).Item("LoteCiclo") = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Preparation time is stored as entered in the current preparation unit; unit changes are
   ''' converted separately in CmbUdTiempoPrep_Validated.
   ''' </summary>
   Private Sub NtbTiempoPrep_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbTiempoPrep.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(NtbTiempoPrep.Value) > 0 Then
               Dt.Rows(0).Item("TiempoPrep") = CDbl(NtbTiempoPrep.Value)
            Else
               NtbTiempoPrep.Value = 0
               Dt.Rows(0).Item("TiempoPrep") = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Machine occupation is stored as entered, with blank turned into zero, before the cost frame
   ''' is refreshed.
   ''' </summary>
   Private Sub ntbOcupacionMaq_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntbOcupacionMaq.Validated
      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(ntbOcupacionMaq.Value) > 0 Then
               Dt.Rows(0).Item("OcupacionMaquina") = CDbl(ntbOcupacionMaq.Value)
            Else
               ntbOcupacionMaq.Value = 0
               Dt.Rows(0).Item("OcupacionMaquina") = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Same recomputation as in CambiarDatos, except that MBlnCambio is released before the cost
   ''' refresh. A zero unit time leaves the previous quantities as they were, avoiding the division.
   ''' </summary>
   Private Sub NtbTiempoEjecUnit_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbTiempoEjecUnit.Validated
      Dim dblTiempoEjecUnit As Double
      Dim blnCampo As Boolean

      If Not MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Len(Me.NtbTiempoEjecUnit.Value) > 0 Then
               dblTiempoEjecUnit = NtbTiempoEjecUnit.Value
               Dt.Rows(0).Item("TiempoEjecUnit") = dblTiempoEjecUnit
               blnCampo = (Len(Me.CmbUdTiempoEjec.Value) > 0) And (Len(Me.CmbUdTiempo.Value) > 0)
               If blnCampo Then
                  Me.MDblFactorTiempo = FactorTiempo(Me.CmbUdTiempoEjec.Value, Me.CmbUdTiempo.Value)
                  If dblTiempoEjecUnit > 0 Then
                     Dt.Rows(0).Item("cantidadtiempo") = 1 / (dblTiempoEjecUnit * MDblFactorTiempo)
                     NtbCantidadTiempo.Value = Me.Dt.Rows(0).Item("cantidadtiempo")
                     Dt.Rows(0).Item("cantidadtiempo100") = (1 / (dblTiempoEjecUnit * MDblFactorTiempo)) * 100 / CDbl(Me.NtbRendimiento.Value)
                     NtbCantidadTiempo100.Value = Me.Dt.Rows(0).Item("cantidadtiempo100")
                  End If
               End If
            Else
               Dt.Rows(0).Item("TiempoEjecUnit") = 0
               NtbTiempoEjecUnit.Value = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Cycle time is stored as entered in the cycle unit; ActualizarCosteOperacionCiclo converts it
   ''' with CmbUDTiempoCiclo when computing costs.
   ''' </summary>
   Private Sub NtbTiempoCiclo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbTiempoCiclo.Validated
      If Not Me.MBlnInitVar Then
         If Not Me.MBlnCambio Then
            Me.MBlnCambio = True
            If Length(NtbTiempoCiclo.Value) > 0 Then
               Dt.Rows(0).Item("TiempoCiclo") = CDbl(NtbTiempoCiclo.Value)
            Else
               NtbTiempoCiclo.Value = 0
               Dt.Rows(0).Item("TiempoCiclo") = 0
            End If
            Me.MBlnCambio = False
            ActualizarCoste()
         End If
      End If
   End Sub

   ''' <summary>
   ''' Not gated by MBlnInitVar. Performance is rounded to two decimals, and a blank or non-positive
   ''' entry falls back to the centre value, which is never zero. The quantity at 100% is recomputed
   ''' from the current quantity, e.g. 30 × 100 / 120 = 25. Costs are not refreshed, since
   ''' performance is not part of them.
   ''' </summary>
   Private Sub TxtRendimiento_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbRendimiento.Validated
      Dim dblCantidadTiempo100 As Double, dblRendimiento As Double, dblCantidadTiempo As Double
      Dim dblLocalRendimiento As Double

      If Length(NtbCantidadTiempo.Value) > 0 Then dblCantidadTiempo = NtbCantidadTiempo.Value
      dblLocalRendimiento = MDblRendimiento
      If Length(NtbRendimiento.Value) Then
         If CDbl(NtbRendimiento.Value) > 0 Then dblLocalRendimiento = xRound(CDbl(NtbRendimiento.Value), 2)
      End If
      dblRendimiento = dblLocalRendimiento
      dblCantidadTiempo100 = dblCantidadTiempo * 100 / dblRendimiento
      Dt.Rows(0).Item("Rendimiento") = dblRendimiento
      NtbRendimiento.Value = dblRendimiento
      Dt.Rows(0).Item("cantidadtiempo100") = dblCantidadTiempo100
      NtbCantidadTiempo100.Value = dblCantidadTiempo100
   End Sub
#End Region

#Region "CheckBox"
   ''' <summary>
   ''' Fires for user clicks and for the assignment in LoadDatos alike. It stores the flag in Ciclo
   ''' and swaps the visible inputs, which also refreshes the costs.
   ''' </summary>
   Private Sub ChkCiclo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCiclo.CheckedChanged
      Dt.Rows(0).Item("Ciclo") = CDbl(ChkCiclo.Checked)
      ActivaDesactivaCampos(ChkCiclo.Checked)
   End Sub
#End Region

#Region "Botones"
   ''' <summary>
   ''' Saves only when the unit checks pass, through the same entity type the row was loaded from.
   ''' Setting DialogResult closes the dialog and reports acceptance to the caller.
   ''' </summary>
   Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
      If ValidacionUnidadesConDatos() Then
         If MBlnAlternativa Then
            Dim BeAlternativo As New RutaAlternativo
            BeAlternativo.Update(Dt)
         Else
            Dim BeOp As New Ruta
            BeOp.Update(Dt)
         End If
         DialogResult = DialogResult.OK
      End If
   End Sub

   ''' <summary>
   ''' Cycle mode needs the cycle unit and a non-zero cycle lot and time; per-unit mode needs the
   ''' three time units and the production unit. Each failed check shows one message and falls
   ''' through to the default False.
   ''' </summary>
   Private Function ValidacionUnidadesConDatos() As Boolean
      If ChkCiclo.Checked Then
         If Length(CmbUDTiempoCiclo.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Ud. Tiempo Ciclo es obligatoria.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         ElseIf NtbLoteCiclo.Value = 0 Or NtbTiempoCiclo.Value = 0 Then
            ExpertisApp.GenerateMessage("El Tiempo de Ciclo y el Lote de Ciclo son obligatorios.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Else
            Return True
         End If
      Else
         If Length(CmbUdTiempo.Value) = 0 OrElse Length(CmbUdTiempoEjec.Value) = 0 OrElse _
         Length(CmbUdTiempoPrep.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Ud. Tiempo Preparación, la Ud. Tiempo Ejecución y la Ud. Tiempo  son obligatorias.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         ElseIf Length(CmbUDProduccion.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Unidad de Producción es obligatoria.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Else
            Return True
         End If
      End If
   End Function
   ''' <summary>
   ''' Closes without calling Update, so nothing changed in Dt is written through Ruta or
   ''' RutaAlternativo.
   ''' </summary>
   Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
      DialogResult = DialogResult.Cancel
   End Sub

#End Region

#End Region

#End Region

End Class
