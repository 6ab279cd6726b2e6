' Previews an accounting posting before it is committed. The form takes either a Hashtable of
' identifiers or a simulation descriptor, runs the matching posting process through DataEngine,
' and shows the resulting entries in an editable grid with one tab per exercise. Load runs its
' steps in a fixed order, because later steps read the flags, the currency decimals and the
' current exercise that earlier steps set. Grid edits work on the shared Simulacion result: its
' Asientos table is the grid's data source, and its Analitica table holds the analytic lines,
' keyed by IDApunte. Totals and the imbalance grid are recomputed after each record update, tab
' switch and return from the entry editor. Closing without executing asks for confirmation and,
' for leasing and concesion postings, calls the leasing descontabilization.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Consolidacion

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class CISimulacionCont
        Inherits Cyrinex.Expertis.Engine.UI.FormBase

        '//////////////////////////////////////////////////////////
        'Declaración de variables
        '//////////////////////////////////////////////////////////
        Protected mCerrarVentana As Boolean

        ''' <summary>
        ''' Tipo de apunte values for which InicializarTabStrip disables both the Tributario and
        ''' NIIF checkboxes when the first simulated entry carries one of them. The check uses
        ''' Array.IndexOf on an Object, which compares with Equals, so the row value must be boxed
        ''' as the same integer type to match.
        ''' </summary>
        Protected TipoApuntesSiempreDobles() As Integer = {3, 2, 17, 16, _
                                                           11, 19, 24, 23, 20, 27,
                                                           25, 26, 10, 4, 13, 12, 31, 32, 34, 40, 39, 42, 41, 45, 43, 44, 46, 47, 49, 48, 50}

        ''' <summary>
        ''' Result of the posting process. Its Asientos table is bound to the grid, its Analitica
        ''' table holds the analytic lines and its VectorEjercicios builds the tabs. It stays
        ''' Nothing when Params is a Hashtable, because no process runs in that path.
        ''' </summary>
        Protected Simulacion As ResultContabilizacion
        ''' <summary>
        ''' Descriptor received in Params. Its runtime subtype must be the one that the
        ''' LoadSimulacionContable case chosen by TipoContabilizacion casts to; otherwise the cast
        ''' throws and the form marks itself to close.
        ''' </summary>
        Protected mdataSimulacion As DataSimulacionContableInfo

        'Local Variables to store parameters
        Protected mintIdProceso As Integer
        ''' <summary>
        ''' Target situation copied from the descriptor in the cobro, pago, gasto and leasing style
        ''' cases; it keeps its previous value in the cases that do not set it.
        ''' </summary>
        Protected mintNuevaSituacion As Integer
        ''' <summary>
        ''' Analytics mode from the simulation parameters. With 2, AbrirAnalitica and
        ''' Grid_FormattingRow allow analytics on any row; with 1, only on rows whose
        ''' CuentaAnalitica flag is set.
        ''' </summary>
        Protected mintContAnaliticaTipo As Integer
        ''' <summary>
        ''' Invoice id passed to the leasing undo. BorrarFacturas replaces it with -1 unless
        ''' mintIdProceso is PrcContabPagoConcesion.
        ''' </summary>
        Protected lngIDFactura As Integer
        ''' <summary>
        ''' Return data copied from a DataSimulacionContableInfoCobroDevol descriptor, together with
        ''' the invoice data and the GenerarFactura flag on the next two lines.
        ''' </summary>
        Protected mdtCobrosDevolucion As DataTable
        Protected mFacturaDevolucion As DataPrcFacturacionDevolucion
        Protected mGenerarFactura As Boolean

        Protected mblnContAnalitica, mblnAnaliticaCG, mblnAnalitica As Boolean        'Indica si hay parametrizada contabilidad analítica
        ''' <summary>
        ''' When True, Closing skips the exit confirmation and Validating no longer closes the form.
        ''' </summary>
        Protected blnEjecutado As Boolean
        Protected mblnBajaParcial As Boolean
        Protected blnRefrescarMnto As Boolean
        Protected mVCRbaja, mVAbaja As Double
        ''' <summary>
        ''' Set after any grid record update, marking that the simulated entries were changed by
        ''' hand.
        ''' </summary>
        Protected mblnGeneracionManual As Boolean
        ''' <summary>
        ''' Own bank taken from the descriptor in the cobro and pago cases that use one.
        ''' </summary>
        Protected mstrBancoPropio As String
        ''' <summary>
        ''' Centro de gestion passed to NuevaAnaliticaPorPlanContable. LoadERPData loads the current
        ''' user's centro, and the Caja case replaces it with the descriptor's value.
        ''' </summary>
        Protected mstrIdCentroGestion As String
        ''' <summary>
        ''' Parent program id read from the ProgramIDParent entry of a Hashtable Params.
        ''' </summary>
        Protected strIDProcess As String
        ''' <summary>
        ''' Note number shared by every note created in this form. The first new note fixes it, and
        ''' later new notes reuse it.
        ''' </summary>
        Protected MIntNumNota As Integer
        ''' <summary>
        ''' True while the entry editor opened by ModificarAsiento is open. It keeps Validating from
        ''' closing this form and tells FrmActionClosed to reload the returned simulation.
        ''' </summary>
        Protected mblnAñadirApunte As Boolean
        ''' <summary>
        ''' Set by Closing, so that the Validating raised while the form closes does not call Close
        ''' again.
        ''' </summary>
        Protected mblnCerrandoDesdeAspa As Boolean
        ''' <summary>
        ''' False until the first Validating. That first event only marks the form as loaded and
        ''' never closes it.
        ''' </summary>
        Protected mblnCargado As Boolean
        ''' <summary>
        ''' Production quantities returned by the stocks and OFControl processes, read from a
        ''' ResultContabilizacionOFControl.
        ''' </summary>
        Protected mlstProduccionCantidad As Generic.Dictionary(Of Integer, DataProduccionCantidad)

        ' Para contabilidad multiple
        Protected mContabilidadMultiple As Boolean
        ''' <summary>
        ''' Set in BusinessCalling when the saved change includes IDCContable or ImpDebeA.
        ''' RecomponerAnalitica reads both flags and clears them.
        ''' </summary>
        Protected mblnCambioIDCContable As Boolean
        Protected mblnCambioImpApunteA As Boolean
        ''' <summary>
        ''' Keys are the exercises of VectorEjercicios, split by their EjercicioTributario flag.
        ''' EliminarContabilidadDesmarcada removes the entries of whichever kind is unchecked.
        ''' </summary>
        Protected mEjerciciosTributarios As New Hashtable 'Array con ejercicios Tributarios
        Protected mEjerciciosNIIF As New Hashtable 'Array con ejercicios NIIF

        Public Sub New()
            MyBase.New()

            'Llamada requerida por el Diseñador de Windows Forms.
            InitializeComponent()

            'Agregue cualquier inicialización después de la llamada a InitializeComponent()
            Print.Icon = Resources.PrintIcon
            ' Print and Export are hidden after the designer creates them, which leaves Aceptar,
            ' with its own text as tooltip, as the visible command.
            Print.Visible = Janus.Windows.UI.InheritableBoolean.[False]

            Aceptar.Icon = Resources.CheckIcon
            Aceptar.ToolTipText = Aceptar.Text

            Export.Icon = Resources.ExportIcon
            Export.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        End Sub

        Private Sub CISimulacionCont_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
            If Not Me.DesignMode Then
                ' Each activation puts focus back on the grid's account column.
                Me.Grid.Focus()
                Me.Grid.Col = Me.Grid.Columns("IDCContable").Position

                ' TabPages.Count converts to Boolean here, so the selected tab's key is read only
                ' when at least one tab exists.
                If Me.tbsEjercicio.TabPages.Count Then mstrEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
            End If
        End Sub

        Private Sub CISimulacionCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            If Not Me.DesignMode Then
                ' The form becomes the grid's data manager before any data is loaded.
                Me.Grid.DataManager = Me
                ' mCerrarVentana starts False; LoadSimulacionContable sets it to True if the
                ' posting process throws.
                mblnCargado = False
                mCerrarVentana = False
                ' The order matters. LoadERPData sets the analytics and multiple-accounting flags
                ' that FormatearGRID, InicializarTabStrip and RecuperarAnalitica read.
                ' LoadSimulacionContable then fixes the current exercise that
                ' LoadValoresPorDefecto needs for the NAsiento default and the description.
                Me.LoadGridEnums()
                LoadERPData()
                Me.LoadGridActions()
                Me.FormatearGRID()
                Me.LoadSimulacionContable()
                Me.tbsEjercicio.Visible = True
                Me.LoadValoresPorDefecto()
                ' Fills the account panel for the first row; the RowCount check keeps Value from
                ' being read on an empty grid.
                If Me.Grid.RowCount > 0 Then Me.MostrarDatosCuenta(Me.Grid.Value("IDCContable") & String.Empty)
            End If
        End Sub

        Protected Overridable Sub CISimulacionCont_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
            ' When the simulation fails, the form closes itself at its first visibility change,
            ' and Closing then skips the exit prompt because mCerrarVentana is set.
            If mCerrarVentana Then Me.Close()
        End Sub

        ''' <summary>
        ''' Reads Params, runs the posting process for the descriptor's TipoContabilizacion and
        ''' binds the result. Each case sets the grid's default IDTipoApunte for hand-added rows,
        ''' copies case-specific fields into the form, wraps the descriptor in that process's data
        ''' class and casts the RunProcess result to ResultContabilizacion.
        ''' </summary>
        Protected Overridable Sub LoadSimulacionContable()
            Dim objSimulacion As DataEngine

            ' With a Hashtable, only the identifiers and the caption are read and mdataSimulacion
            ' stays Nothing, so no process runs below and Simulacion is not filled here.
            If Not Me.Params Is Nothing Then
                If TypeOf Params Is Hashtable Then
                    Dim objParams As Hashtable
                    objParams = Params
                    'cargar los parámetros
                    'mintIdProceso debe ser cargado antes que mstrejercicioactual
                    mintIdProceso = objParams("IdProceso")
                    mstrEjercicioActual = objParams("IDEjercicio") & String.Empty
                    strIDProcess = objParams("ProgramIDParent")

                    ' The caption replaces the form title only when it is non-empty.
                    If Length(objParams("Caption")) > 0 Then
                        Me.Text = CStr(objParams("Caption"))
                    End If

                ElseIf TypeOf Params Is DataSimulacionContableInfo Then
                    mdataSimulacion = Params
                    Me.Text = mdataSimulacion.Caption
                End If
            End If

            'Arranque del proceso que revuelve la contabilidad y crea el resultado propio
            'De forma que, según cada caso se revuelve la contabilización pertinente
            objSimulacion = New DataEngine

            ' Any exception from a process is shown as a message and the form is marked to close,
            ' with no binding done. This includes an InvalidCastException when the descriptor is
            ' not the subtype a case casts to.
            Try
                If Not mdataSimulacion Is Nothing Then
                    ' A TipoContabilizacion with no case leaves Simulacion as it was, so nothing
                    ' is bound unless it was already set.
                    Select Case mdataSimulacion.TipoContabilizacion
                        Case enumTipoContabilizacion.PrcContabRepartoFinanciacion
                            ' Each case's DefaultValue becomes the tipo de apunte of rows the user
                            ' adds by hand in this grid.
                            Grid.Columns("IDTipoApunte").DefaultValue = 6
                            Dim objReparto As New DataPrcContabilizacionReparto(mdataSimulacion)

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionReparto), objReparto), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabCobro
                            Grid.Columns("IDTipoApunte").DefaultValue = 2
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoCobro).NuevaSituacionCobro
                            mstrBancoPropio = mdataSimulacion.IDBancoPropio

                            Dim cob As New DataPrcContabilizacionCobro(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCobro), cob), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabCobroAutomatico
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoCobro).NuevaSituacionCobro
                            Grid.Columns("IDTipoApunte").DefaultValue = 2

                            Dim prcContabilizacion As New DataPrcContabilizacionCobroAutomatico(mdataSimulacion)

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCobroAutomatico), prcContabilizacion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabFV
                            Grid.Columns("IDTipoApunte").DefaultValue = 0
                            Dim prcFV As New DataPrcContabilizacion(mdataSimulacion)

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionFV), prcFV), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabRemesa
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 4
                            ' Remesa entries let NDocumento be typed freely as text. The
                            ' PagoEfecto case does the same.
                            Me.Grid.Columns("NDocumento").EditType = Janus.Windows.GridEX.EditType.TextBox

                            Dim datoremesa As New DataPrcContabilizacionRemesa(CType(Me.mdataSimulacion, DataSimulacionContableInfoRemesa))

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionRemesa), datoremesa), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabCobroDevolucion
                            mdtCobrosDevolucion = CType(mdataSimulacion, DataSimulacionContableInfoCobroDevol).DatosDevolucion
                            mFacturaDevolucion = CType(mdataSimulacion, DataSimulacionContableInfoCobroDevol).DatosFactura
                            mGenerarFactura = CType(mdataSimulacion, DataSimulacionContableInfoCobroDevol).GenerarFactura

                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 2

                            Dim prcContabilizacion As New DataPrcContabilizacionCobroDevol(CType(Me.mdataSimulacion, DataSimulacionContableInfoCobroDevol))
                            ' DatosDevolucion is copied onto the process data only when present;
                            ' otherwise the data class keeps what its constructor set.
                            If CType(mdataSimulacion, DataSimulacionContableInfoCobroDevol).DatosDevolucion IsNot Nothing Then

                                prcContabilizacion.DatosDevolucion = CType(mdataSimulacion, DataSimulacionContableInfoCobroDevol).DatosDevolucion
                            End If

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCobroDevol), prcContabilizacion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabFPCL
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 17
                            'En este caso el Nuevo Estado viene dado por la nueva situación
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoPago).NuevaSituacionPago
                            Dim pago As New DataPrcContabilizacionTalon(mdataSimulacion)

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionTalon), pago), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabPagoEfecto
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 26
                            Me.Grid.Columns("NDocumento").EditType = Janus.Windows.GridEX.EditType.TextBox

                            'En este caso el Nuevo Estado viene dado por la nueva situación
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoPago).NuevaSituacionPago
                            mstrBancoPropio = mdataSimulacion.IDBancoPropio

                            Dim datosPago As New DataPrcContabilizacionEfectos(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionEfectos), datosPago), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabGasto
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 11
                            mintNuevaSituacion = mdataSimulacion.NuevaSituacion

                            Dim prcGasto As New DataPrcContabilizacionGasto(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionGasto), prcGasto), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabVarios
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 16

                            Dim prcVarios As New DataPrcContabilizacionVarios(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionVarios), prcVarios), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabFC
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 1

                            Dim PrcFC As New DataPrcContabilizacion(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionFC), PrcFC), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabFPP
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 3
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoPago).NuevaSituacionPago
                            mstrBancoPropio = mdataSimulacion.IDBancoPropio

                            Dim pagoPP As New DataPrcContabilizacionPago(CType(Me.mdataSimulacion, DataSimulacionContableInfoPago))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionPago), pagoPP), ResultContabilizacion)

                        Case enumTipoContabilizacion.ProcesoCierreIVA
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 10

                            Dim prcCierreIVA As New DataPrcContabilizacionCierreIVA(CType(Me.mdataSimulacion, DataSimulacionContableInfoCierreIVA))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCierreIVA), prcCierreIVA), ResultContabilizacion)

                        Case enumTipoContabilizacion.ProcesoBajaElemento
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 14

                            Dim prcContabilizacion As New DataPrcContabilizacionBajaElemento(CType(Me.mdataSimulacion, DataSimulacionContableInfoBajaElemento))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionBajaElemento), prcContabilizacion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabAmortizacionContable
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 14
                            mblnBajaParcial = CType(Me.mdataSimulacion, DataSimulacionContableInfoAmortizacion).BajaParcial
                            mVAbaja = CType(Me.mdataSimulacion, DataSimulacionContableInfoAmortizacion).VABaja
                            mVCRbaja = CType(Me.mdataSimulacion, DataSimulacionContableInfoAmortizacion).VCRBaja

                            Dim datos As New DataPrcContabilizacionAmortizacionContable(CType(Me.mdataSimulacion, DataSimulacionContableInfoAmortizacion))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionAmortizacionContable), datos), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabCompensacion
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 20

                            Dim datos As New DataPrcContabilizacionCompensacion(CType(mdataSimulacion, DataSimulacionContableInfoCompensacion))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCompensacion), datos), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabCaja
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 25
                            Dim prcCaja As New DataPrcContabilizacionCaja(CType(mdataSimulacion, DataSimulacionContableInfoCaja))

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCaja), prcCaja), ResultContabilizacion)
                            ' Read after the process runs. It overrides the user's centro from
                            ' LoadERPData, so analytics generated in RecuperarAnalitica use the
                            ' descriptor's centro.
                            mstrIdCentroGestion = CType(mdataSimulacion, DataSimulacionContableInfoCaja).IDCentroGestion

                        Case enumTipoContabilizacion.PrcContabLeasing
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 24
                            mintNuevaSituacion = mdataSimulacion.NuevaSituacion

                            Dim dtsLeasing As New DataPrcContabilizacion(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionLeasing), dtsLeasing), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabPagoConcesion
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 19

                            Dim dtsConcesion As New DataPrcContabilizacion(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionPagoConcesion), dtsConcesion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabRecalCP
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 22

                            Dim dsContabilizacionRecalCp As New DataPrcContabilizacion(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionRecalCP), dsContabilizacionRecalCp), ResultContabilizacion)

                        ' No fixed default here. The first simulated entry's tipo is used instead,
                        ' guarded so that an empty result leaves the default for the fallback
                        ' after the Try.
                        Case enumTipoContabilizacion.PrcContabMovimiento
                            Dim dtsMovimientos As New DataPrcContabilizacionMovimiento(CType(mdataSimulacion, DataSimulacionContableInfoMovto))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionMovimiento), dtsMovimientos), ResultContabilizacion)

                            If Not Simulacion Is Nothing AndAlso Not Simulacion.Asientos Is Nothing AndAlso Simulacion.Asientos.Rows.Count > 0 Then
                                Grid.Columns("IDTipoApunte").DefaultValue = Simulacion.Asientos(0)("IDTipoApunte")
                            End If

                        Case enumTipoContabilizacion.PrcContabCobroEfectoRdo
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 34
                            mintNuevaSituacion = CType(mdataSimulacion, DataSimulacionContableInfoCobro).NuevaSituacionCobro
                            mstrBancoPropio = mdataSimulacion.IDBancoPropio

                            Dim cob As New DataPrcContabilizacionCobro(CType(Me.mdataSimulacion, DataSimulacionContableInfoCobro))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionCobroEfectoRdo), cob), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabPlusvalia
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 35

                            Dim prcPlusvalia As New DataPrcContabilizacion(mdataSimulacion)
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionPlusvalia), prcPlusvalia), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabAsientoPredefinido
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 6
                            Dim prcPredefinido As New DataPrcContabilizacionAsientoPredefinido(CType(mdataSimulacion, DataSimulacionContableInfoPredefinido))

                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionAsientoPredefinido), prcPredefinido), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabACompra
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 40

                            Dim prcContabilizacion As New DataPrcContabilizacionAC(CType(Me.mdataSimulacion, DataSimulacionContableInfoAC))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionAlbaranCompra), prcContabilizacion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabAV
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 39

                            Dim prcContabilizacion As New DataPrcContabilizacionAV(CType(Me.mdataSimulacion, DataSimulacionContableInfoAV))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionAlbaranVenta), prcContabilizacion), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabStocks
                            Dim dtsMovimientos As New DataPrcContabilizacionStocks(CType(mdataSimulacion, DataSimulacionContableInfoStocks))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionMovtoStocks), dtsMovimientos), ResultContabilizacion)
                            ' The stocks result must be a ResultContabilizacionOFControl for this
                            ' cast. This case sets no DefaultValue and relies on the fallback
                            ' below.
                            mlstProduccionCantidad = CType(Simulacion, ResultContabilizacionOFControl).lstProduccionCantidad

                        Case enumTipoContabilizacion.PrcContabRegDivisas
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 46

                            Dim prcRegDivisas As New DataPrcContabilizacionRegDivisas(CType(mdataSimulacion, DataSimulacionContableInfoRegDivisas))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionRegDivisas), prcRegDivisas), ResultContabilizacion)

                        Case enumTipoContabilizacion.PrcContabOFControl
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 47

                            Dim prcOFControl As New DataPrcContabilizacionOFControl(CType(mdataSimulacion, DataSimulacionContableInfoOFControl))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionOFControl), prcOFControl), ResultContabilizacion)
                            mlstProduccionCantidad = CType(Simulacion, ResultContabilizacionOFControl).lstProduccionCantidad

                        Case enumTipoContabilizacion.PrcContabACProvision
                            Me.Grid.Columns("IDTipoApunte").DefaultValue = 50

                            Dim prcACProvision As New DataPrcContabilizacionACProvision(CType(mdataSimulacion, DataSimulacionContableInfoACProvision))
                            Simulacion = CType(objSimulacion.RunProcess(GetType(PrcContabilizacionACProvision), prcACProvision), ResultContabilizacion)

                    End Select
                End If

            Catch ex As Exception
                GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mCerrarVentana = True
                Exit Sub

            End Try

            If Not Me.Simulacion Is Nothing Then
                Dim dt As DataTable
                dt = Me.Simulacion.Asientos

                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Fallback for cases that set no default: Nz maps an unset default to -1, and
                    ' the first entry's IDTipoApunte is then used. A default that really equals -1
                    ' would also be replaced.
                    If Nz(Me.Grid.Columns("IDTipoApunte").DefaultValue, -1) = -1 Then Me.Grid.Columns("IDTipoApunte").DefaultValue = dt.Rows(0).Item("IDTipoApunte")

                    ' Tabs come first because InicializarTabStrip binds dt to the grid and filters
                    ' it to the current exercise. RecuperarAnalitica then fills missing analytic
                    ' lines, and CalcularTotales sums the rows the grid shows.
                    Me.InicializarTabStrip(dt)
                    RecuperarAnalitica(dt)

                    Me.CalcularTotales()
                End If
            End If
        End Sub

        ''' <summary>
        ''' Rebuilds one tab per exercise in Simulacion.VectorEjercicios, classifies each exercise
        ''' for multiple accounting and binds the entries filtered to the selected tab. It needs at
        ''' least one exercise, because it reads the selected tab's key after the loop.
        ''' </summary>
        Protected Overridable Sub InicializarTabStrip(ByVal dt As DataTable)
            Dim i As Integer

            'inicializar el tabstrip
            Me.tbsEjercicio.TabPages.Clear()

            ' Crear los TabPages para los ejercicios
            If Not Simulacion Is Nothing AndAlso Not Simulacion.VectorEjercicios Is Nothing Then
                ' Used only in multiple accounting, to read each exercise's EjercicioTributario
                ' flag.
                Dim ejercicio As New EjercicioContable


                For i = 0 To Simulacion.VectorEjercicios.Length - 1
                    Dim tp As Janus.Windows.UI.Tab.UITabPage

                    ' mstrEjercicioActual serves as the loop value and ends on the last exercise;
                    ' after the loop it is reset from the selected tab.
                    mstrEjercicioActual = Simulacion.VectorEjercicios(i)
                    tp = New Janus.Windows.UI.Tab.UITabPage
                    tp.Key = mstrEjercicioActual
                    tp.Text = mstrEjercicioActual
                    tbsEjercicio.TabPages.Add(tp)

                    If mContabilidadMultiple Then
                        Dim tablaEjercicio As DataTable = ejercicio.SelOnPrimaryKey(mstrEjercicioActual)

                        If tablaEjercicio.Rows.Count > 0 Then
                            Dim EjercicioTributario As Boolean = Nz(tablaEjercicio.Rows(0).Item("EjercicioTributario"), False)

                            If EjercicioTributario Then
                                ' Hashtable.Add throws on a repeated key. Each exercise must
                                ' therefore appear once in VectorEjercicios, and neither table is
                                ' cleared here between calls.
                                mEjerciciosTributarios.Add(mstrEjercicioActual, mstrEjercicioActual)
                            Else
                                mEjerciciosNIIF.Add(mstrEjercicioActual, mstrEjercicioActual)
                            End If

                            ' The checkboxes only ever get turned on from their current state.
                            ' Tributario ends checked when any exercise is tributario, NIIF when
                            ' any is not. Example: exercise A (tributario) and exercise B (not)
                            ' check both; A alone checks only Tributario.
                            chkTributario.Checked = If(chkTributario.Checked OrElse CBool(Nz(tablaEjercicio.Rows(0).Item("EjercicioTributario"), False)), True, False)
                            chkNIIF.Checked = If(chkNIIF.Checked OrElse Not CBool(Nz(tablaEjercicio.Rows(0).Item("EjercicioTributario"), False)), True, False)
                        End If
                    End If
                Next
            End If

            ' Asigna el Ejercicio Actual
            mstrEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
            ' Auxiliary digit count for the selected exercise; tab clicks refresh it.
            ' Grid_UpdatingCell uses it to expand account codes.
            mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
            ' dt is bound only after the tabs exist. The DefaultView filter below limits the grid
            ' to the selected exercise, so totals and imbalances cover only that exercise.
            Me.Grid.DataSource = dt

            Dim fil As New Filter
            fil.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
            dt.DefaultView.RowFilter = fil.Compose(New AdoFilterComposer)

            ' Enabled de los checks Tributario y NIIF
            If mContabilidadMultiple Then

                ' A checkbox stays enabled only when checked. The user can therefore drop a kind
                ' of accounting that has exercises, but cannot add a kind that has none.
                chkTributario.Enabled = chkTributario.Checked
                chkNIIF.Enabled = chkNIIF.Checked

                ' Both checkboxes are locked when the first entry's tipo appears in
                ' TipoApuntesSiempreDobles. The lookup reads Simulacion.Asientos, which is the
                ' same table as dt when called from LoadSimulacionContable.
                If Array.IndexOf(TipoApuntesSiempreDobles, Simulacion.Asientos.Rows(0).Item("IDTipoApunte")) >= 0 Then
                    chkTributario.Enabled = False
                    chkNIIF.Enabled = False
                End If
            End If

        End Sub

        ''' <summary>
        ''' Generates analytic lines for analytic entries that the process left without any. It does
        ''' nothing unless analytics is enabled in the parameters.
        ''' </summary>
        Protected Overridable Sub RecuperarAnalitica(ByVal dtAsientos As DataTable)
            Dim dr As DataRow, drs() As DataRow, f As Filter

            If Not mblnContAnalitica Then Exit Sub
            ' When Simulacion has an Analitica table, the loop runs over Simulacion.Asientos,
            ' which is the table the caller passes from LoadSimulacionContable.
            If Not Simulacion Is Nothing AndAlso Not Simulacion.Analitica Is Nothing Then
                dtAsientos = Simulacion.Asientos
            End If

            For Each dr In dtAsientos.Rows
                ' A null CuentaAnalitica counts as not analytic.
                Dim blnTieneAnalitica As Boolean = CBool(Nz(dr("CuentaAnalitica"), False))

                If blnTieneAnalitica Then

                    f = New Filter
                    f.Add(New NumberFilterItem("IDApunte", dr("IDApunte")))
                    ' The ADO filter on IDApunte returns the entry's existing analytic lines.
                    drs = Simulacion.Analitica.Select(f.Compose(New AdoFilterComposer))

                    ' Lines are built from the plan contable, with mstrIdCentroGestion, only when
                    ' the entry has no lines and a nonzero ImpApunteA. Existing lines are kept,
                    ' and zero amounts get none.
                    If drs Is Nothing OrElse drs.Length = 0 Then
                        If Nz(dr("ImpApunteA"), 0) <> 0 Then
                            NuevaAnaliticaPorPlanContable(dr, Simulacion.Analitica, mstrIdCentroGestion)
                        End If
                    End If
                End If
            Next

        End Sub

        'Función que construye los enumerados que introducimos en el Grid
        Private Sub LoadGridEnums()
            ' Turns IDTipoApunte into a drop-down filled from
            ' CommonMembers.ConstruirEnumeradoTipoApunte(False), with IDTipoApunte as value and
            ' DescTipoApunte as text. The If guards set a property only when it differs.
            With Me.Grid.Columns("IDTipoApunte")
                If Not .HasValueList Then .HasValueList = True
                If Not .EditType = Janus.Windows.GridEX.EditType.DropDownList Then .EditType = Janus.Windows.GridEX.EditType.DropDownList
                .ValueList.PopulateValueList(CommonMembers.ConstruirEnumeradoTipoApunte(False), "IDTipoApunte", "DescTipoApunte")
            End With
        End Sub

        Private Sub LoadERPData()
            Dim ao As DataParamSimulacionContable
            Dim objCentroGestion As UsuarioCentroGestion.UsuarioCentroGestionInfo

            ' One call fetches every simulation parameter. The flags set from it are read by
            ' FormatearGRID, InicializarTabStrip, RecuperarAnalitica and the grid events.
            ao = ExecuteTask(Of Object, DataParamSimulacionContable)(AddressOf ProcesoContabilizacion.GetParamsSimulacionContable, Nothing)
            mblnContAnalitica = ao.GestionAnalitica
            mblnAnaliticaCG = ao.AnaliticaCentroGestion
            mintContAnaliticaTipo = ao.AnaliticaTipo
            mContabilidadMultiple = ao.ContabilidadMultiple

            ' The Tributario and NIIF checkboxes appear only with multiple accounting; without it,
            ' EliminarContabilidadDesmarcada leaves the simulation untouched.
            If mContabilidadMultiple Then
                chkNIIF.Visible = True
                chkTributario.Visible = True
            Else
                chkNIIF.Visible = False
                chkTributario.Visible = False
            End If

            LoadDatosMoneda()

            ' Runs before LoadSimulacionContable reads Params, so mintIdProceso still holds
            ' whatever it had before then.
            LoadEjercicioPredeterminado()

            objCentroGestion = New UsuarioCentroGestion.UsuarioCentroGestionInfo()
            ' The centro de gestion comes from the current user's record; the Caja case may
            ' replace it later.
            objCentroGestion = ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf Business.Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, objCentroGestion)
            mstrIdCentroGestion = objCentroGestion.IDCentroGestion
        End Sub

        Private Sub LoadGridActions()
            ' Registers the grid action "Añadir Apunte", which opens the entry editor through
            ' ModificarAsiento.
            Me.Grid.Actions.Add("Añadir Apunte", AddressOf Me.ModificarAsiento)
        End Sub

        Private Sub LoadDatosMoneda()
            ' Only the first row returned by Moneda.ObtenerMonedas is used. Its decimal counts
            ' feed every xRound in the totals, the imbalances and the + key shortcut. Without
            ' rows, the abbreviations and decimals keep their previous values.
            Dim dt As DataTable = ExecuteTask(Of String, DataTable)(AddressOf Moneda.ObtenerMonedas, String.Empty)

            If Not dt Is Nothing And dt.Rows.Count > 0 Then
                pstrAbv_A = dt.Rows(0).Item("AbreviaturaA") & String.Empty
                plngDecimales_A = CLng(dt.Rows(0).Item("NDecimalesImpA"))
                pstrAbv_B = dt.Rows(0).Item("AbreviaturaB") & String.Empty
                plngDecimales_B = CLng(dt.Rows(0).Item("NDecimalesImpB"))
            End If
        End Sub

        Private Sub LoadEjercicioPredeterminado()
            ' For process id 0 or 1, the current exercise starts as the one
            ' EjercicioContable.Predeterminado returns for today's date.
            If (mintIdProceso = 1 Or mintIdProceso = 0) Then
                mstrEjercicioActual = ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, Today)
            End If
        End Sub

        Protected Overridable Sub FormatearGRID()
            ' CuentaAnalitica is shown only with analytics on. The loop below also matches the
            ' column by DataMember before HoldFields is called.
            Me.Grid.Columns("CuentaAnalitica").Visible = mblnContAnalitica
            With Me.Grid
                Dim i As Integer
                For i = 0 To .Columns.Count - 1
                    Select Case .Columns(i).DataMember
                        Case "CuentaAnalitica"
                            If mblnContAnalitica Then .Columns(i).Visible = mblnContAnalitica
                    End Select
                Next
                .HoldFields()
            End With
        End Sub

        Private Sub LoadValoresPorDefecto()
            Dim dtEjer As DataTable
            ' The exercise record gives new rows their NAsiento default from the exercise's
            ' counter, and fills the description field.
            dtEjer = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioActual)
            If dtEjer.Rows.Count > 0 Then
                Me.Grid.Columns("NAsiento").DefaultValue = dtEjer.Rows(0).Item("NAsiento")
                Me.fwiDescEjercicio.Text = CStr(dtEjer.Rows(0).Item("DescEjercicio"))
            Else
                ' An unknown non-empty exercise shows a message with its code in place of '|'. An
                ' empty code just clears the description.
                If Length(mstrEjercicioActual) > 0 Then
                    GenerateMessage("El Ejercicio Contable '|' no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mstrEjercicioActual)
                End If
                Me.fwiDescEjercicio.Text = String.Empty
            End If
            ' New rows default to today's date and to the current exercise.
            Me.Grid.Columns("FechaApunte").DefaultValue = Today
            Me.Grid.Columns("IDEjercicio").DefaultValue = mstrEjercicioActual
        End Sub

        Private Sub MostrarDatosCuenta(ByVal IDCContable As String)
            Dim dtPlan As DataTable
            Dim dtAsiento As DataTable
            Dim f As Filter
            Dim obj As DataEngine

            ' Cleared first, so that an empty or unknown account shows a blank description and a
            ' zero balance.
            Me.fwiDescCContable.Text = String.Empty
            Me.fwiSaldoCuenta.Value = 0

            With Me.Grid
                If Length(IDCContable) > 0 Then
                    f = New Filter
                    f.Add(New StringFilterItem("IDCContable", IDCContable))
                    ' Both lookups share this filter on account and current exercise. The plan
                    ' contable row supplies DescCContable, and the vFrmAsientoSaldoAB view
                    ' supplies SaldoA.
                    f.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))

                    dtPlan = New PlanContable().Filter(f, Nothing, Nothing)
                    If dtPlan.Rows.Count > 0 Then
                        Me.fwiDescCContable.Text = Trim(dtPlan.Rows(0).Item("DescCContable") & String.Empty)
                    End If
                    obj = New DataEngine
                    dtAsiento = obj.Filter("vFrmAsientoSaldoAB", f, Nothing, Nothing, False, False)

                    If dtAsiento.Rows.Count > 0 Then
                        Me.fwiSaldoCuenta.Value = Nz(dtAsiento.Rows(0).Item("SaldoA"), 0)
                    End If
                End If
            End With
        End Sub

        '--------------------------------------------------
        ' Descripción: Muestra el formulario MASINUE 
        '--------------------------------------------------
        Private Sub ModificarAsiento()
            Dim data As Hashtable
            Dim frmAsiento As FormBase
            With Me.Grid
                ' Opens the MASINUE entry editor in edit mode for the selected row's exercise and
                ' asiento, handing it the same Simulacion object. A row must be selected (.Row is
                ' not -1).
                If .Row <> -1 Then
                    mblnAñadirApunte = True
                    'Tengo que ir al tipo de apunte clicado, no al predefinido
                    data = New Hashtable
                    data.Add("IDEjercicio", .Value("IDEjercicio"))
                    data.Add("TipoPantallaAsiento", enumTipoPantallaAsiento.topeEdicion)
                    data.Add("NAsiento", .Value("NAsiento"))
                    data.Add("Simulacion", Simulacion)
                    data.Add("Caption", "Modificacion : " & Me.Text)

                    ' An open MASINUE is closed first, so only one editor works on the simulation
                    ' at a time.
                    If IsFormOpen("MASINUE") Then
                        CloseForm("MASINUE")
                    End If
                    frmAsiento = CType(OpenForm("MASINUE", Nothing, data, Me), FormBase)

                    ' The editor's Closed event brings control back to FrmActionClosed, which
                    ' removes the handler again.
                    AddHandler frmAsiento.Closed, AddressOf Me.FrmActionClosed
                End If
            End With
        End Sub

        'Detecta el cierre de la MASINUE
        Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
            'Pasemos a destruir el manejador de eventos para no dejar bichos raros sueltos
            RemoveHandler CType(sender, FormBase).Closed, AddressOf Me.FrmActionClosed
            ' Reloads only when the editor was opened through ModificarAsiento. The sender must be
            ' an AsientoNuevo for this cast, and its Simulacion is the result shown afterwards.
            If mblnAñadirApunte Then
                RetornandoDesdeModificacionAsiento(CType(sender, AsientoNuevo).Simulacion)
            End If
            ' Cleared in every case, so Validating can close the form again.
            mblnAñadirApunte = False
        End Sub

        ''' <summary>
        ''' The parameter hides the Simulacion field inside this method, so the grid binds to the
        ''' tables of the object the editor returned.
        ''' </summary>
        Private Sub RetornandoDesdeModificacionAsiento(ByVal Simulacion As ResultContabilizacion)
            If Not Simulacion Is Nothing Then
                ' Filters on both tables are cleared before rebinding, so that the grid does not
                ' keep a filter the editor set. Analitica must not be Nothing here.
                Simulacion.Asientos.DefaultView.RowFilter = Nothing
                Simulacion.Analitica.DefaultView.RowFilter = Nothing

                Me.Grid.DataSource = Simulacion.Asientos
                Dim Filtro As New Filter

                Filtro.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
                ' The view is filtered again to the current exercise, and the totals and the
                ' imbalance grid are recomputed.
                Simulacion.Asientos.DefaultView.RowFilter = Filtro.Compose(New AdoFilterComposer)

                Me.CalcularTotales()
            End If
        End Sub

        '--------------------------------------------------
        ' Descripción: Filtra los Apuntes del nuevo Ejercicio.
        '--------------------------------------------------
        Protected Overridable Sub tbsEjercicio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbsEjercicio.Click
            Dim f As Filter

            With Me.Grid
                ' A tab change has no effect while the grid has no data source.
                If Not .DataSource Is Nothing Then
                    ' Clears the grid-level filter, so that only the DefaultView RowFilter on
                    ' IDEjercicio limits the rows.
                    Me.Grid.Filter.Clear()

                    mstrEjercicioActual = Me.tbsEjercicio.SelectedTab.Key
                    ' Everything tied to the exercise is refreshed: the digit count for expanding
                    ' account codes, the NAsiento and IDEjercicio defaults, the description, the
                    ' row filter and the totals.
                    mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, mstrEjercicioActual)
                    Me.LoadValoresPorDefecto()

                    f = New Filter
                    f.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
                    CType(.DataSource, DataTable).DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
                    Me.CalcularTotales()
                End If
            End With
        End Sub

        Protected Overridable Sub CalcularTotales()
            With Me.Grid
                Dim Total_A As Decimal
                Dim Total_B As Decimal

                ' GetTotal sums only the rows the grid shows, which is the current exercise.
                Total_A = .GetTotal(Me.Grid.Columns("ImpDebeA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                ' The displayed totals are rounded to the currency's decimals, but the descuadre
                ' is computed from the unrounded sums. Example with 2 decimals: debe 100.004 and
                ' haber 100 show 100.00 each, with a descuadre of 0.004.
                Me.fwiTotalDebe.Value = xRound(Total_A, plngDecimales_A)
                Dim Total_A2 As Decimal

                Total_A2 = .GetTotal(Me.Grid.Columns("ImpHaberA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.fwiTotalHaber.Value = xRound(Total_A2, plngDecimales_A)

                Me.fwiTotalDescuadre.Value = Total_A - Total_A2

                Total_B = .GetTotal(Me.Grid.Columns("ImpDebeB"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.fwiTotalDebeB.Value = xRound(Total_B, plngDecimales_B)
                Dim Total_B2 As Decimal

                Total_B2 = .GetTotal(Me.Grid.Columns("ImpHaberB"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.fwiTotalHaberB.Value = xRound(Total_B2, plngDecimales_B)

                Me.fwiTotalDescuadreB.Value = Total_B - Total_B2

                ' Negative values use cnColorNegativo, everything else cnColorPositivo.
                Me.fwiTotalDebe.ForeColor = IIf(Total_A < 0, cnColorNegativo, cnColorPositivo)
                Me.fwiTotalHaber.ForeColor = IIf(Total_A2 < 0, cnColorNegativo, cnColorPositivo)
                Me.fwiTotalDescuadre.ForeColor = IIf(Me.fwiTotalDescuadre.Value < 0, cnColorNegativo, cnColorPositivo)

                Me.fwiTotalDebeB.ForeColor = IIf(Total_B < 0, cnColorNegativo, cnColorPositivo)
                Me.fwiTotalHaberB.ForeColor = IIf(Total_B2 < 0, cnColorNegativo, cnColorPositivo)
                Me.fwiTotalDescuadreB.ForeColor = IIf(Me.fwiTotalDescuadreB.Value < 0, cnColorNegativo, cnColorPositivo)

                ' The imbalance grid is rebuilt on every totals calculation, after the main
                ' totals.
                Me.CrearGridDescuadres()

            End With

        End Sub

        ''' <summary>
        ''' Builds the list of unbalanced asientos shown in jngDescuadres. DebeTotal/DebeTotalB keep
        ''' a running sum of ImpApunteA/ImpApunteB per asiento, and HaberTotal/HaberTotalB hold that
        ''' sum as it stood after the previous row.
        ''' </summary>
        Protected Overridable Sub CrearGridDescuadres()
            Dim dtDescuadres As DataTable
            Dim dr As DataRow, dv As DataView, drv As DataRowView
            Dim DebeTotal, HaberTotal, DebeTotalB, HaberTotalB As Decimal
            Dim Fecha As Date
            Dim iNasiento As Integer
            Dim blnInsertar As Boolean
            Dim blnEsUltimoApunte As Boolean

            dtDescuadres = New DataTable

            With dtDescuadres.Columns
                .Add("NAsiento", GetType(Integer))
                .Add("Fecha", GetType(Date))
                .Add("Descuadre", GetType(Double))
                .Add("DescuadreB", GetType(Double))
            End With

            If Me.Grid.RowCount > 0 Then
                ' Sorting the bound DefaultView also changes the order in which the main grid
                ' shows its rows. The view keeps its IDEjercicio filter, so only the current
                ' exercise is checked.
                CType(Me.Grid.DataSource, DataTable).DefaultView.Sort = "NAsiento"
                dv = CType(Me.Grid.DataSource, DataTable).DefaultView
                Dim iIndex, Nasien As Integer
                ' -1 marks that no previous row exists yet, so the first row can never report a
                ' previous asiento.
                iNasiento = -1
                Nasien = -1
                iIndex = 0

                For Each drv In dv
                    iIndex = iIndex + 1
                    blnEsUltimoApunte = False

                    ' The last row needs its own check, because no later asiento change will
                    ' report it.
                    If iIndex = dv.Count Then
                        ' Salimos del for antes del último movimiento
                        blnEsUltimoApunte = True
                    End If
                    iNasiento = drv.Row.Item("NAsiento")

                    ' A new asiento number restarts the running sums with this row's amounts; the
                    ' same number adds to them.
                    If Nasien <> iNasiento Then
                        DebeTotal = Nz(drv.Row("ImpApunteA"), 0)
                        DebeTotalB = Nz(drv.Row("ImpApunteB"), 0)
                    Else
                        DebeTotal = DebeTotal + Nz(drv.Row("ImpApunteA"), 0)
                        DebeTotalB = DebeTotalB + Nz(drv.Row("ImpApunteB"), 0)
                    End If

                    ' The previous asiento is reported when the number changes and its rounded
                    ' sum, in either currency, is nonzero. Example with 2 decimals and rows
                    ' asiento 1: +100, -100, then asiento 2: +50. At row 3 the sum carried from
                    ' asiento 1 is 0, so nothing is reported for it. Row 3 is last and its 50 is
                    ' reported for asiento 2.
                    If Nasien <> -1 AndAlso Nasien <> iNasiento AndAlso (xRound(HaberTotal, plngDecimales_A) <> 0 _
                                             OrElse xRound(HaberTotalB, plngDecimales_B) <> 0) Then
                        blnInsertar = True
                    Else
                        If blnEsUltimoApunte Then
                            If xRound(DebeTotal, plngDecimales_A) <> 0 OrElse xRound(DebeTotalB, plngDecimales_B) <> 0 Then
                                blnInsertar = True
                            Else
                                blnInsertar = False
                            End If
                        Else
                            blnInsertar = False
                        End If
                    End If

                    If blnInsertar Then
                        ' The condition is repeated so that a last row that also starts a new
                        ' asiento can add two rows: one for the previous asiento and one for
                        ' itself.
                        If Nasien <> -1 AndAlso Nasien <> iNasiento AndAlso (xRound(HaberTotal, plngDecimales_A) <> 0 _
                                                 OrElse xRound(HaberTotalB, plngDecimales_B) <> 0) Then
                            dr = dtDescuadres.NewRow
                            dr.Item("NAsiento") = Nasien
                            ' Fecha holds the FechaApunte of the previous asiento's last row.
                            dr.Item("Fecha") = Fecha
                            dr.Item("Descuadre") = xRound(HaberTotal, plngDecimales_A)
                            dr.Item("DescuadreB") = xRound(HaberTotalB, plngDecimales_B)
                            dtDescuadres.Rows.Add(dr)
                        End If
                        If blnEsUltimoApunte AndAlso (xRound(DebeTotal, plngDecimales_A) <> 0 OrElse xRound(DebeTotalB, plngDecimales_B) <> 0) Then
                            dr = dtDescuadres.NewRow
                            dr.Item("NAsiento") = iNasiento
                            dr.Item("Fecha") = drv.Row.Item("FechaApunte")
                            dr.Item("Descuadre") = xRound(DebeTotal, plngDecimales_A)
                            dr.Item("DescuadreB") = xRound(DebeTotalB, plngDecimales_B)
                            dtDescuadres.Rows.Add(dr)
                        End If
                    End If

                    ' The current number, date and running sums carry into the next row, where
                    ' they describe the previous asiento.
                    Nasien = drv.Row.Item("NAsiento")
                    Fecha = drv.Row.Item("FechaApunte")
                    HaberTotal = DebeTotal
                    HaberTotalB = DebeTotalB

                Next

            End If
            ' The table is bound even when empty, which clears imbalances left by an earlier
            ' calculation.
            Me.jngDescuadres.DataSource = dtDescuadres

            With Me.jngDescuadres
                .Enabled = True
                .Columns("NAsiento").Width = 100
                .Columns("Fecha").Width = 120
                .Columns("Descuadre").Width = 120
                .Columns("Descuadre").FormatString = Settings.NumericFormat
                .Columns("DescuadreB").FormatString = Settings.NumericFormat
            End With

        End Sub

        Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Aceptar.Click
            ' Aceptar delegates to Añadir.
            Añadir()
        End Sub

        ''' <summary>
        ''' With multiple accounting, removes from the simulation the entries of every exercise of
        ''' an unchecked kind (NIIF or Tributario), and also their analytic lines when mblnAnalitica
        ''' is set. Returns False, after a message, only when both boxes are unchecked; otherwise it
        ''' returns True. Without multiple accounting nothing changes.
        ''' </summary>
        Protected Function EliminarContabilidadDesmarcada() As Boolean
            Dim blnEliminadoTributario As Boolean = True
            Dim Ejercicio As String
            Dim dtAsientos, dtAnalitica As DataTable
            Dim f As Filter
            Dim dr As DataRow
            Dim i As Integer
            Dim ApuntesEliminar As Hashtable

            If Me.mContabilidadMultiple Then

                ApuntesEliminar = New Hashtable
                ' The method works on copies, so the bound table and Analitica change only when
                ' they are replaced at the end.
                dtAsientos = CType(Me.Grid.DataSource, DataTable).Copy
                dtAnalitica = Me.Simulacion.Analitica.Copy

                If Not chkNIIF.Checked AndAlso Not chkTributario.Checked Then
                    GenerateMessage("Debe seleccionar un Tipo de Contabilización.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

                If Not Me.chkNIIF.Checked Then
                    For Each Ejercicio In mEjerciciosNIIF.Keys
                        f = New Filter
                        f.Add(New StringFilterItem("IDEjercicio", Ejercicio))

                        Dim drsAsiento As DataRow() = dtAsientos.Select(f.Compose(New AdoFilterComposer))
                        For i = 0 To drsAsiento.Length - 1
                            dr = drsAsiento(i)

                            If mblnAnalitica Then
                                ' ApuntesEliminar collects entry ids across both passes. Each
                                ' deleted entry triggers deletion of the lines for every id
                                ' collected so far. Hashtable.Add throws if an IDApunte is added
                                ' twice.
                                ApuntesEliminar.Add(dr("IDApunte"), dr("IDApunte"))
                            End If

                            ' Delete marks the row as Deleted, so a later Select on the copy no
                            ' longer returns it.
                            dr.Delete()

                            For Each Apunte As Integer In ApuntesEliminar.Keys
                                Dim drsAnalitica As DataRow() = dtAnalitica.Select("IDApunte=" & Apunte)
                                For Each dr In drsAnalitica
                                    dr.Delete()
                                Next
                            Next
                        Next
                    Next
                End If

                If Not chkTributario.Checked Then
                    For Each Ejercicio In mEjerciciosTributarios.Keys
                        f = New Filter
                        f.Add(New StringFilterItem("IDEjercicio", Ejercicio))

                        Dim drsAsiento() As DataRow = dtAsientos.Select(f.Compose(New AdoFilterComposer))
                        For i = 0 To drsAsiento.Length - 1
                            dr = drsAsiento(i)

                            If mblnAnalitica Then
                                ApuntesEliminar.Add(dr("IDApunte"), dr("IDApunte"))
                            End If

                            dr.Delete()

                            For Each Apunte As Integer In ApuntesEliminar.Keys
                                Dim drsAnalitica As DataRow() = dtAnalitica.Select("IDApunte=" & Apunte)
                                For Each dr In drsAnalitica
                                    dr.Delete()
                                Next
                            Next
                        Next
                    Next
                End If

                ' Filters are cleared before copying, so the new tables carry no stale row filter.
                dtAsientos.DefaultView.RowFilter = Nothing
                If Not dtAnalitica Is Nothing Then dtAnalitica.DefaultView.RowFilter = Nothing

                ' Simulacion.Asientos is replaced here, but the grid keeps its previous data
                ' source until it is rebound.
                Simulacion.Asientos = dtAsientos.Copy
                If Not dtAnalitica Is Nothing Then Simulacion.Analitica = dtAnalitica.Copy

            End If

            Return blnEliminadoTributario

        End Function

        Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
            ' Blocks edits per column before the editor opens. NDocumento cannot be edited on
            ' Efectos entries, and ImpMoneda needs an IDMoneda first.
            Select Case e.Column.Key
                Case "NDocumento"
                    If Me.Grid.Value("IDTipoApunte") = enumDiarioTipoApunte.Efectos Then
                        e.Cancel = True
                    End If
                Case "ImpMoneda"
                    e.Cancel = Length(Me.Grid.Value("IDMoneda")) = 0

                Case "IDMoneda"
                    ' IDMoneda is locked, with no drop-down button, once the entry has a nonzero
                    ' IDDocumento. Otherwise it becomes a combo with a drop-down.
                    If Nz(Me.Grid.Value("IDDocumento"), 0) <> 0 Then
                        e.Cancel = True
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        e.Column.EditType = Janus.Windows.GridEX.EditType.Combo
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    End If
            End Select
        End Sub

        Private Function RecuperarAnaliticaApunte(ByVal IDApunte As Integer) As DataTable
            Dim dt As DataTable

            If Not Simulacion Is Nothing AndAlso Not Simulacion.Analitica Is Nothing Then
                ' Clone copies only the schema. The entry's lines are imported as copies, so
                ' callers can read them without touching Simulacion.Analitica. The result is empty
                ' when the entry has no lines, and Nothing when there is no Analitica.
                dt = Simulacion.Analitica.Clone
                Dim arrResult() As DataRow = Simulacion.Analitica.Select("IDApunte=" & IDApunte)
                If arrResult.Length > 0 Then
                    Dim dr As DataRow
                    For Each dr In arrResult
                        dt.ImportRow(dr)
                    Next
                End If
                Return dt
            Else
                Return Nothing
            End If
        End Function

        Private Sub AbrirAnalitica()
            Dim blnTieneAnalitica As Boolean
            Dim impApunte As Double

            If Not Simulacion Is Nothing Then

                ' The selected row needs both an account and an IDApunte.
                If Length(Me.Grid.Value("IDCContable")) > 0 AndAlso Length(Me.Grid.Value("IDApunte")) > 0 Then
                    blnTieneAnalitica = CBool(Nz(Me.Grid.Value("CuentaAnalitica"), False))
                    ' AndAlso binds tighter than OrElse. The editor therefore opens when the entry
                    ' is analytic and mintContAnaliticaTipo is 1, or whenever the type is 2.
                    If blnTieneAnalitica AndAlso mintContAnaliticaTipo = 1 OrElse mintContAnaliticaTipo = 2 Then
                        ' The amount is ImpDebeA for a 'D' entry and ImpHaberA otherwise.
                        ' Simulacion.Analitica is passed as the table the analytic form works on.
                        If Me.Grid.Value("DH") = "D" Then
                            impApunte = Me.Grid.Value("ImpDebeA")
                        Else
                            impApunte = Me.Grid.Value("ImpHaberA")
                        End If

                        CommonMembers.AbrirFormularioDiarioAnalitica(enumtaTipoAnalitica.Cta, blnTieneAnalitica, Me.Grid.Value("IDCContable") & String.Empty, Me.Grid.Value("DescApunte") & String.Empty, impApunte, Me.Grid.Value("DH"), Simulacion.Analitica, Me.Grid.Value("FechaApunte"), Me.Grid.Value("IDApunte"), True, False)

                    End If
                End If
            End If
        End Sub

        Protected Overridable Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
            Dim c1, c2 As String
            Dim Total As Double
            With Me.Grid
                ' Keyboard shortcut in the debe columns. '+' on the keypad or main keyboard moves
                ' the rounded debe amount to the haber column of the same currency, zeroes the
                ' debe, sets DH to 'H' and moves to the next column. Typing a digit there sets DH
                ' to 'D'.
                If .Col <> -1 Then
                    c1 = "ImpDebeA"
                    c2 = "ImpHaberA"
                    ' ImpDebeB switches the pair to the B currency; every other column is compared
                    ' against ImpDebeA.
                    If .Columns.GetColumnInPosition(.Col).Key = "ImpDebeB" Then
                        c1 = "ImpDebeB"
                        c2 = "ImpHaberB"
                    End If
                    If .Columns.GetColumnInPosition(.Col).Key = c1 Then
                        If e.KeyData = Keys.Add OrElse e.KeyData = Keys.Oemplus Then
                            ' Example: ImpDebeA 250 in a 2-decimal currency becomes ImpHaberA 250,
                            ' ImpDebeA 0 and DH 'H'.
                            Total = xRound(Nz(Me.Grid.GetValue(c1), 0), If(c1 = "ImpDebeB", plngDecimales_B, plngDecimales_A))
                            .SetValue(c2, Total)
                            .SetValue(c1, 0)
                            .SetValue("DH", "H")
                            .Col += 1
                        Else
                            If (e.KeyCode >= System.Windows.Forms.Keys.D0 AndAlso e.KeyCode <= System.Windows.Forms.Keys.D9) OrElse (e.KeyCode >= System.Windows.Forms.Keys.NumPad0 AndAlso e.KeyCode <= System.Windows.Forms.Keys.NumPad9) Then
                                If Not .GetValue("DH") & String.Empty = "D" Then
                                    .SetValue("DH", "D")
                                End If
                            End If

                        End If
                    End If
                End If
            End With
        End Sub

        Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
            ' With analytics on, each record row's CuentaAnalitica cell becomes a checkbox whose
            ' editor and icon depend on the row. The editor type is set on the column, which all
            ' rows share.
            If Me.mblnContAnalitica Then
                e.Row.Cells("CuentaAnalitica").Column.AllowSize = False
                e.Row.Cells("CuentaAnalitica").Column.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
                e.Row.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo

                If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Dim blnClienteAnalitico As Boolean = CBool(e.Row.Cells("CuentaAnalitica").Value)
                    ' Rows whose account is analytic, or every row when mintContAnaliticaTipo is
                    ' 2, get an editable combo and an icon based on their lines.
                    If blnClienteAnalitico OrElse mintContAnaliticaTipo = 2 Then
                        'Hay que permitir modificar el campo
                        e.Row.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.Combo

                        Dim dt As DataTable = RecuperarAnaliticaApunte(e.Row.Cells("IDApunte").Value)

                        ' Icon 1 when the entry already has analytic lines, 0 when the account is
                        ' not analytic, 2 when it is analytic but has no lines yet.
                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                            e.Row.Cells("CuentaAnalitica").ImageIndex = 1
                        Else
                            If Not blnClienteAnalitico Then
                                e.Row.Cells("CuentaAnalitica").ImageIndex = 0
                            Else
                                e.Row.Cells("CuentaAnalitica").ImageIndex = 2
                            End If
                        End If
                    Else
                        'No hay que permitir modificar el campo
                        e.Row.Cells("CuentaAnalitica").Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
                        ' All other rows get icon 0 and a MultiColumnCombo editor.
                        e.Row.Cells("CuentaAnalitica").ImageIndex = 0
                    End If
                End If
            End If
        End Sub

        Private Sub grid_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordUpdated
            ' Any saved row change recomputes the totals and the imbalances and marks the entries
            ' as edited by hand.
            Me.CalcularTotales()
            mblnGeneracionManual = True
        End Sub

        Private Sub grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
            With Me.Grid
                Select Case e.Column.Key
                    Case "IDCContable"
                        ' A new account refreshes the account panel.
                        Me.MostrarDatosCuenta(.Value(e.Column.Key) & String.Empty)
                        ' NContador is filled only when empty, using PlanContable.ValidarContador
                        ' for the account in the current exercise.
                        If Length(.Value("NContador")) = 0 Then
                            Dim dataEjercicioPlan As New DataEjercicioPlan
                            dataEjercicioPlan.IDEjercicio = mstrEjercicioActual
                            dataEjercicioPlan.IDCContable = CStr(.Value("IDCContable"))

                            .Value("NContador") = ExecuteTask(Of DataEjercicioPlan, String)(AddressOf PlanContable.ValidarContador, dataEjercicioPlan)

                        End If

                    Case "NAsiento"
                        Dim ej As New EjercicioContable
                        ' Rows(0) requires the current exercise to exist; its NAsiento is the
                        ' exercise's asiento counter.
                        Dim row As DataRow = ej.SelOnPrimaryKey(mstrEjercicioActual).Rows(0)

                        ' A non-numeric value is replaced by the counter.
                        If Not IsNumeric(.Value(e.Column.Index)) Then
                            .Value(e.Column.Index) = row.Item("NAsiento")
                            Exit Sub
                        End If
                        ' A number above the counter asks whether to raise the counter. Yes writes
                        ' the new value to the exercise; No just moves on to the next column.
                        ' Example: with counter 120, typing 125 asks to update to 125, while
                        ' typing 118 asks nothing.
                        If .Value(e.Column.Index) > row.Item("NAsiento") Then
                            Dim sPregunta1 As String = "El contador actual de asientos está en '|'.|¿ Desea actualizarlo  con el nuevo valor '|' ?"

                            If GenerateMessage(sPregunta1, MessageBoxButtons.YesNo, MessageBoxIcon.Question, row.Item("NAsiento"), vbNewLine, .Value(e.Column.Index)) = DialogResult.Yes Then
                                row.Item("NAsiento") = .Value(e.Column.Index)
                                ej.Update(row.Table)
                            Else
                                .Col += 1
                            End If
                        End If
                        ' New rows then default to the asiento number just entered.
                        .Columns("NAsiento").DefaultValue = .Value(e.Column.Index)

                    Case "ImpDebeA"
                        'Recuperamos un puntero al DataTable
                        Dim dt As DataTable
                        dt = CType(.DataSource, DataTable)
                        If Not dt Is Nothing Then
                            ' After ImpDebeA is edited, the grid moves to the new-row position
                            ' when the table is empty and adding is allowed, otherwise to the
                            ' first row.
                            If dt.Rows.Count = 0 AndAlso Me.Grid.AllowAddNew Then
                                .Row = -1
                            Else
                                .Row = 0
                            End If
                        End If

                End Select
            End With
        End Sub

        Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
            Dim ga As Janus.Windows.GridEX.GridArea
            Dim ca As Janus.Windows.GridEX.GridEXColumn

            ' Every click refreshes the account panel for the current row, before any
            ' cell-specific action.
            If Not Me.Grid.DataSource Is Nothing AndAlso Length(Me.Grid.Value("IDCContable")) > 0 Then
                Me.MostrarDatosCuenta(Me.Grid.Value("IDCContable"))
            End If
            ca = CType(Me.Grid, Janus.Windows.GridEX.GridEX).ColumnFromPoint()

            If Not ca Is Nothing Then
                ga = CType(Me.Grid, Janus.Windows.GridEX.GridEX).HitTest()

                ' Only a click on a cell acts: CuentaAnalitica opens the analytic form, and Texto
                ' opens the notes dialog.
                If ga = Janus.Windows.GridEX.GridArea.Cell Then
                    Select Case ca.Key
                        Case "CuentaAnalitica"
                            AbrirAnalitica()

                        Case "Texto"
                            Dim Frm As New FrmNotasAsientos
                            Frm.IDEjercicio = mstrEjercicioActual

                            ' An empty Texto opens the dialog to create a note, preset with
                            ' MIntNumNota once one exists. Otherwise the dialog edits the existing
                            ' note with its NumeroTexto and current text. The user name comes from
                            ' the current operator in both modes.
                            If Length(Me.Grid.GetValue("Texto")) = 0 Then
                                Frm.ModoVentana = FrmNotasAsientos.Modos.Alta

                                Frm.UsuarioNota = ExecuteTask(Of Object, String)(AddressOf Business.General.Operario.ObtenerDescOperarioUsuario, Nothing)
                                If MIntNumNota > 0 Then Frm.NumeroNota = MIntNumNota
                            Else
                                Frm.ModoVentana = FrmNotasAsientos.Modos.Modificacion
                                Frm.NumeroNota = CInt(Nz(Me.Grid.GetValue("NumeroTexto"), 0))
                                Frm.UsuarioNota = ExecuteTask(Of Object, String)(AddressOf Business.General.Operario.ObtenerDescOperarioUsuario, Nothing)
                                Frm.TextoNota = Nz(Me.Grid.GetValue("Texto"), String.Empty)

                            End If
                            If Frm.ShowDialog() = DialogResult.OK Then
                                Me.Grid.SetValue("Texto", Frm.TextoNota)
                                If Frm.ModoVentana = FrmNotasAsientos.Modos.Alta Then
                                    ' The first note created fixes MIntNumNota, and every new note
                                    ' stores that number in NumeroTexto. Example: if the first
                                    ' dialog returns 7, later new notes open with 7 and save
                                    ' NumeroTexto 7.
                                    If MIntNumNota = 0 Then MIntNumNota = Frm.NumeroNota
                                    Me.Grid.SetValue("NumeroTexto", MIntNumNota)
                                End If
                            End If
                    End Select

                End If
            End If
        End Sub

        Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
            Select Case e.Key
                Case "IDCContable"
                    ' The advanced search for accounts is limited to the current exercise.
                    e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
            End Select
        End Sub

        Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
            Dim c As AltaPlanContable
            If e.Column.Key = "IDCContable" Then
                If Len(Nz(e.Value, String.Empty)) > 0 Then
                    ' The typed code is rewritten by CommonMembers.PuntoPorCero before it is
                    ' stored. The account is then passed to AltaPlanContable with the row's own
                    ' IDEjercicio. That result is ignored here; ValidaCContableEjercicio repeats
                    ' the call when the record is saved.
                    e.Value = CommonMembers.PuntoPorCero(e.Value, mintDigitosAuxiliar, mstrEjercicioActual)
                    If Len(e.Value) > 0 Then
                        c = New AltaPlanContable
                        c.AltaCContableEnEjercicios(Me.Grid.Value("IDEjercicio"), e.Value, "", False, "")
                    End If
                End If
            End If
        End Sub


        Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
            ' The save is cancelled when the account fails validation for the current exercise.
            If Not ValidaCContableEjercicio() Then
                e.Cancel = True
            Else
                'Si cambia el ejercicio actualizar las filas que no tengan la fecha de asiento
                With Me.Grid
                    Dim dr As DataRow
                    If .RowCount > 0 Then
                        ' Select() with no filter returns every current row of the table, not only
                        ' the exercise shown in the view.
                        Dim rs() As DataRow = CType(.DataSource, DataTable).Select

                        For Each dr In rs
                            ' Each other row with the same NAsiento receives this row's
                            ' FechaApunte and IDTipoApunte, so all lines of an asiento share a
                            ' date and a type.
                            If dr.Item("NAsiento") = .Value("NAsiento") AndAlso (dr.Item("FechaApunte") <> .Value("FechaApunte") OrElse dr.Item("IDTipoApunte") <> .Value("IDTipoAPunte")) Then
                                dr.Item("FechaApunte") = .Value("FechaApunte")
                                dr.Item("IDTipoApunte") = .Value("IDTipoAPunte")
                            End If
                        Next
                    End If
                End With
            End If

        End Sub

        Private Function ValidaCContableEjercicio() As Boolean
            ' True when the row has no account; otherwise, the result of AltaCContableEnEjercicios
            ' for the current exercise.
            ValidaCContableEjercicio = True
            With Me.Grid
                If Length(.Value("IDCContable")) > 0 Then
                    Dim Alta As New AltaPlanContable

                    ValidaCContableEjercicio = Alta.AltaCContableEnEjercicios(mstrEjercicioActual, .Value("IDCContable"), "", False, "")
                End If
            End With

        End Function

        Private Sub CISimulacionCont_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
            ' Later Validating events close the form when focus leaves it, unless the entry editor
            ' is open, the posting has been executed or a close is already under way.
            If Not mblnAñadirApunte AndAlso Not blnEjecutado AndAlso Not mblnCerrandoDesdeAspa AndAlso mblnCargado Then
                Me.Close()
                ' Reset after Close returns, so the next Validating is judged afresh.
                mblnCerrandoDesdeAspa = False
            End If
            ' The first Validating after load only sets mblnCargado.
            If Not mblnCargado Then mblnCargado = True

        End Sub

        '--------------------------------------------------
        ' Descripción: Borra los datos del proceso, en caso que se 
        ' cierre la ventana.
        '--------------------------------------------------
        Private Sub CISimulacionCont_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
            ' A form closing after a failed simulation skips the prompt.
            If mCerrarVentana Then Exit Sub
            ' Marks the close in progress for Validating.
            mblnCerrandoDesdeAspa = True
            If Not blnEjecutado Then
                Dim strTextoPregunta As String
                Dim iProcess As enumTipoContabilizacion

                ' The process type comes from the descriptor, or from mintIdProceso when Params
                ' was a Hashtable.
                If Not mdataSimulacion Is Nothing Then
                    iProcess = mdataSimulacion.TipoContabilizacion
                    ' La contabilización de la remesa es irreversible, así que preguntamos si efectivamente se quiere salir.
                    If TypeOf Me.mdataSimulacion Is DataSimulacionContableInfoPago AndAlso CType(Me.mdataSimulacion, DataSimulacionContableInfoPago).RemesaGenerada Then
                        ' A pago whose remesa was already generated gets the same warning as
                        ' PrcContabPagoEfecto.
                        iProcess = enumTipoContabilizacion.PrcContabPagoEfecto
                    End If
                Else
                    iProcess = CType(mintIdProceso, enumTipoContabilizacion)
                End If

                ' Traslate returns the message in the user's language.
                strTextoPregunta = Traslate("Si sale no se realizará la contabilización. ¿Esta seguro de que quiere salir?")

                Select Case iProcess
                    ' Remesa and pago-efecto closes use the longer text, which says the remesa is
                    ' not cancelled.
                    Case enumTipoContabilizacion.PrcContabRemesa, enumTipoContabilizacion.PrcContabPagoEfecto
                        strTextoPregunta = Traslate("Si sale no se realizará la contabilización. La cancelación de la contabilización no cancela la generación de la remesa. ¿Esta seguro de que quiere salir?")
                End Select

                ' Answering No cancels the close, and the undo below is skipped.
                If ExpertisApp.GenerateMessage(strTextoPregunta, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    e.Cancel = True
                End If

                If Not e.Cancel Then
                    ' The leasing undo needs the simulation, so it only runs when mdataSimulacion is set.
                    Select Case iProcess
                        Case enumTipoContabilizacion.PrcContabPagoConcesion, enumTipoContabilizacion.PrcContabLeasing
                            If Not mdataSimulacion Is Nothing Then BorrarFacturas()
                    End Select
                End If
            End If
        End Sub

        '--------------------------------------------------
        ' Descripción: Borra las partidas del resto y las cuentos de amortización.
        '--------------------------------------------------
        Private Sub BorrarFacturas()
            ' Any process other than PrcContabPagoConcesion sends -1 as the invoice id.
            If mintIdProceso <> enumTipoContabilizacion.PrcContabPagoConcesion Then
                lngIDFactura = -1
            End If

            ' The undo is keyed by the simulation's GuidSimulacion and runs through ExecuteTask
            ' with ContabilizacionLeasing.Descontabilizar.
            Dim data As New DataDescontabilizarLeasing(mdataSimulacion.GuidSimulacion, lngIDFactura)
            ExecuteTask(Of DataDescontabilizarLeasing)(AddressOf ContabilizacionLeasing.Descontabilizar, data)
        End Sub

        Private Sub CISimulacionCont_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
            ' Before the grid's change goes to the business layer, these flags record whether
            ' IDCContable or ImpDebeA are among the new values. RecomponerAnalitica reads them in
            ' BusinessCalled.
            mblnCambioIDCContable = (e.Data.NewData.ContainsKey("IDCContable"))
            mblnCambioImpApunteA = (e.Data.NewData.ContainsKey("ImpDebeA"))

            ' The context carries the selected tab's exercise, or mstrEjercicioActual when no tab
            ' is selected.
            If Me.tbsEjercicio.SelectedTab IsNot Nothing Then
                e.Data.Context("EjercicioActual") = Me.tbsEjercicio.SelectedTab.Key
            Else
                e.Data.Context("EjercicioActual") = mstrEjercicioActual
            End If
        End Sub

        Private Sub CISimulacionCont_BusinessCalled(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs) Handles MyBase.BusinessCalled
            RecomponerAnalitica(e)
        End Sub

        Private Sub RecomponerAnalitica(ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCalledEventArgs)
            Dim paramAnalitica As New ParametroAnalitica
            Dim dataObtenerAnaliticaCta As Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta
            Dim dt As DataTable
            Dim row As DataRow
            Dim newRow As DataRow
            Dim dataActualizarAnalitica As Business.Financiero.DiarioContable.DataActualizarAnalitica
            ' Keeps the entry's analytic lines in line with the saved change, but only when
            ' ParametroAnalitica.AplicarAnalitica is set. An account change takes precedence when
            ' both the account and the amount changed.
            If paramAnalitica.AplicarAnalitica Then
                ' An account change replaces the entry's lines with those ObtenerAnaliticaCuenta
                ' builds from the exercise, the account and both amounts.
                If mblnCambioIDCContable Then
                    'Hay que borrar las existentes de l Apunte y las nuevas 
                    'montarlas las obtenidas de la CuentaContable.
                    dataObtenerAnaliticaCta = New Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta(e.Data.Item("IDEjercicio"), e.Data.Item("IDCContable"), Nz(e.Data.Item("ImpApunteA"), 0), Nz(e.Data.Item("ImpApunteB"), 0))

                    'Obtener las nuevas líneas de analítica
                    dt = ExecuteTask(Of Business.Financiero.DiarioContable.DataObtenerAnaliticaCuenta, DataTable)(AddressOf Business.Financiero.DiarioContable.ObtenerAnaliticaCuenta, dataObtenerAnaliticaCta)

                    'borrar las actuales líneas de analítica
                    If Length(e.Data.Item("IDApunte")) > 0 Then
                        ' Existing lines are deleted only when the entry has an IDApunte.
                        For Each row In Simulacion.Analitica.Select("IDApunte=" & e.Data.Item("IDApunte"))
                            row.Delete()
                        Next
                    End If

                    'Añadir las nuevas líneas de analítica
                    If Not dt Is Nothing Then
                        For Each row In dt.Rows
                            ' Each new line copies every column and is then tied to this entry's
                            ' IDApunte.
                            newRow = Simulacion.Analitica.NewRow
                            newRow.ItemArray = row.ItemArray
                            newRow.Item("IDApunte") = e.Data.Item("IDApunte")
                            Simulacion.Analitica.Rows.Add(newRow)
                        Next
                    End If
                ElseIf mblnCambioImpApunteA Then
                    'Hay que actualizar
                    If Not Simulacion.Analitica Is Nothing Then
                        ' ImpDebeA triggers this branch, but the amount passed is ImpApunteA from
                        ' the returned data. ActualizarAnalitica works on a copy, and its result
                        ' replaces the whole Analitica table.
                        dataActualizarAnalitica = New Business.Financiero.DiarioContable.DataActualizarAnalitica(e.Data.Item("IDApunte"), e.Data.Item("ImpApunteA"), Simulacion.Analitica.Copy, e.Data.Item("FechaApunte"))
                        Simulacion.Analitica = ExecuteTask(Of Business.Financiero.DiarioContable.DataActualizarAnalitica, DataTable)(AddressOf Business.Financiero.DiarioContable.ActualizarAnalitica, dataActualizarAnalitica)
                    End If
                End If
            End If
            ' Both flags are cleared even when analytics is off, so a change is never applied at a
            ' later call.
            mblnCambioIDCContable = False
            mblnCambioImpApunteA = False
        End Sub

    End Class
End Namespace
