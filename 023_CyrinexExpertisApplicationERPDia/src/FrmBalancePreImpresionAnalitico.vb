' Collects the options for an analytic balance report, asks clsReports to set up and generate it,
' and then exposes the chosen ranges, titles, currency and column labels through read-only
' properties for the caller to read after the form closes. The caller must set EjercicioActual
' first, because the period lookups filter on it and the report request carries it.
' cmbImprimir_Click validates the inputs, has PrepararParametros fill a
' BalancePersonalizadoInfoRequest and snapshot the display values, runs the report, and copies the
' returned columns into label arrays. The two flags mblnCerrar and mblnCancelar are shared by the
' buttons and the Closing handler: the first decides whether the form may close, the second tells
' the caller whether to print.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class FrmBalancePreImpresionAnalitico
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Gate read by the Closing handler; only the print and cancel buttons set it to True, so
    ''' closing the window any other way is refused until one of them has run.
    ''' </summary>
    Private mblnCerrar As Boolean
    Private mstrNombreInforme As String
    Private mstrDataBaseAliasInforme As String
    Private mstrEjercicioActual As String

    ''' <summary>
    ''' Value of the selected report in the lookup, read live from the control rather than from a
    ''' snapshot.
    ''' </summary>
    Public ReadOnly Property TipoBalance() As String
        Get
            Return FwiInforme.Value
        End Get
    End Property

    Public ReadOnly Property NombreInforme() As String
        Get
            Return mstrNombreInforme
        End Get
    End Property

    Public ReadOnly Property DataBaseAliasInforme() As String
        Get
            Return mstrDataBaseAliasInforme
        End Get
    End Property

    Public WriteOnly Property EjercicioActual() As String
        Set(ByVal value As String)
            mstrEjercicioActual = value
        End Set
    End Property

    Private mblnCancelar As Boolean

    Public ReadOnly Property Cancelar() As Boolean
        Get
            Return mblnCancelar
        End Get
    End Property

    Private mstrTituloInforme As String

    Public ReadOnly Property TituloInforme() As String
        Get
            Return mstrTituloInforme
        End Get
    End Property

    Private mstrCGestionD As String
    Private mstrCGestionH As String

    Public ReadOnly Property CentroGestionDesde() As String
        Get
            Return mstrCGestionD
        End Get
    End Property

    Public ReadOnly Property CentroGestionHasta() As String
        Get
            Return mstrCGestionH
        End Get
    End Property
    Private mstrObraDesde As String
    Private mstrObraHasta As String

    Public ReadOnly Property ObraDesde() As String
        Get
            Return mstrObraDesde
        End Get
    End Property

    Public ReadOnly Property ObraHasta() As String
        Get
            Return mstrObraHasta
        End Get
    End Property

    Private mstrPeriodoDesde As String
    Private mstrPeriodoHasta As String

    Public ReadOnly Property Desde() As String
        Get
            Return mstrPeriodoDesde
        End Get
    End Property

    Public ReadOnly Property Hasta() As String
        Get
            Return mstrPeriodoHasta
        End Get
    End Property

    Private mdtDebe As DataTable
    Private mintNumDecimales As Integer
    Private mstrDescMoneda As String
    Private mintNumColumnas As Integer

    ''' <summary>
    ''' Returns a DataTable.Copy, so a caller that edits the result leaves mdtDebe, the table handed
    ''' to report generation, untouched; Nothing when no report has been generated yet.
    ''' </summary>
    Public ReadOnly Property Debe() As DataTable
        Get
            If Not mdtDebe Is Nothing Then
                Return mdtDebe.Copy
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property Decimales() As Integer
        Get
            Return mintNumDecimales
        End Get
    End Property

    Public ReadOnly Property Moneda() As String
        Get
            Return mstrDescMoneda
        End Get
    End Property

    Public ReadOnly Property NumColumnas() As Integer
        Get
            Return mintNumColumnas
        End Get
    End Property

    ''' <summary>
    ''' One label per report column, indexed by column position minus one; the property hands out
    ''' this same array, not a copy.
    ''' </summary>
    Private maEtiquetasColumnas() As String

    Public ReadOnly Property EtiquetasColumnas() As System.Array
        Get
            Return maEtiquetasColumnas
        End Get
    End Property

    Public ReadOnly Property MostrarDetalle() As Boolean
        Get
            Return Me.chkMostrarDetalle.Checked
        End Get
    End Property

    ''' <summary>
    ''' Detail labels: slot 0 holds the in-year total column label and slot 1 the prior-year one.
    ''' The caller may preset it; cmbImprimir_Click only replaces it when it is too short.
    ''' </summary>
    Private mEtiquetasDetalle() As String
    Public Property EtiquetasDetalle() As System.Array
        Get
            Return mEtiquetasDetalle
        End Get
        Set(ByVal value As System.Array)
            mEtiquetasDetalle = value
        End Set
    End Property

    Public ReadOnly Property AñoAnterior() As Boolean
        Get
            Return Me.chkComparaAñoAnterior.Checked
        End Get
    End Property


    ''' <summary>
    ''' When only Desde is filled, Hasta takes the same value, giving a single-item range; an
    ''' existing Hasta is never overwritten. The two handlers below apply the same rule to works and
    ''' periods.
    ''' </summary>
    Private Sub fwiCentroGestionDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCentroGestionDesde.Validated
        If Len(fwiCentroGestionDesde.Value & String.Empty) > 0 AndAlso Len(fwiCentroGestionHasta.Value & String.Empty) = 0 Then
            fwiCentroGestionHasta.Value = fwiCentroGestionDesde.Value
        End If
    End Sub

    Private Sub FwiIDObraDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDObraDesde.Validated
        If Length(FwiIDObraDesde.Value) > 0 AndAlso Length(FwiIDObraHasta.Value) = 0 Then
            FwiIDObraHasta.Value = FwiIDObraDesde.Value
        End If
    End Sub

    Private Sub FwiPeriodoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiPeriodoDesde.Validated
        If Len(FwiPeriodoDesde.Text & String.Empty) > 0 AndAlso Len(FwiPeriodoHasta.Text & String.Empty) = 0 Then
            FwiPeriodoHasta.Text = FwiPeriodoDesde.Text
        End If
    End Sub

    ''' <summary>
    ''' Cancelling e keeps focus in Hasta until the range is ordered. Under Option Compare Text,
    ''' string values are compared case-insensitively; the check is skipped when either end is
    ''' empty.
    ''' </summary>
    Private Sub FwiPeriodoHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiPeriodoHasta.Validating
        If Len(FwiPeriodoDesde.Value & String.Empty) > 0 AndAlso Len(FwiPeriodoHasta.Value & String.Empty) > 0 Then
            If FwiPeriodoDesde.Value > FwiPeriodoHasta.Value Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("Desde no puede ser mayor que Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub FwiPeriodoDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiPeriodoDesde.SetPredefinedFilter
        FiltroPeriodos(e.Filter)
    End Sub

    Private Sub FwiPeriodoHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiPeriodoHasta.SetPredefinedFilter
        FiltroPeriodos(e.Filter)
    End Sub

    ''' <summary>
    ''' Replaces any filter the lookup had with one condition, IDEjercicio equal to the current
    ''' year, so both month lookups only offer periods of that year.
    ''' </summary>
    Private Sub FiltroPeriodos(ByRef objFilter As Cyrinex.Expertis.Engine.Filter)
        Dim objFiltroPeriodos As Cyrinex.Expertis.Engine.StringFilterItem

        objFilter.Clear()
        objFiltroPeriodos = New Cyrinex.Expertis.Engine.StringFilterItem("IDEjercicio", Cyrinex.Expertis.Engine.FilterOperator.Equal, mstrEjercicioActual)
        objFilter.Add(objFiltroPeriodos)

    End Sub

    ''' <summary>
    ''' Every branch leaves mblnCancelar set so the caller can tell whether to print; mblnCerrar
    ''' starts True and is cleared by each validation failure, which keeps the form open.
    ''' </summary>
    Private Sub cmbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
        Dim objReports As clsReports
        Dim intExeReport, cont As Integer
        Try
            mblnCerrar = True
            mblnCancelar = False
            If Length(FwiInforme.Text & String.Empty) = 0 Then
                mblnCerrar = False
                mblnCancelar = True
                ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf FwiInforme.SelectedRow("TipoBalance") <> enumbpTipoBalance.pyl Then
                mblnCerrar = False
                mblnCancelar = True
                ExpertisApp.GenerateMessage("Seleccione un Balance Analítico.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ElseIf Length(FwiPeriodoDesde.Text) = 0 OrElse Length(FwiPeriodoHasta.Text) = 0 Then
                mblnCerrar = False
                mblnCancelar = True
                ExpertisApp.GenerateMessage("Los campos Mes desde y Mes hasta son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                Cursor = Cursors.WaitCursor

                objReports = New clsReports
                Dim infoRequest As New BalancePersonalizadoInfoRequest
                Dim infoResult As New BalancePersonalizadoInfoResult

                PrepararParametros(infoRequest)

                ' intExeReport is passed in uninitialised and used afterwards as the handle for
                ' generation; the alias and column count are read back from the request whichever
                ' way this returns.
                Dim blnExisteInforme As Boolean = objReports.EstablecerInformeBalancePersonalizado(infoRequest, intExeReport)
                mstrDataBaseAliasInforme = infoRequest.DataBaseAliasReport
                mintNumColumnas = infoRequest.NColumnas
                ' A True return skips generation and the label refresh entirely, so the form
                ' closes with Cancelar False and the label arrays as left by any earlier run.
                If Not blnExisteInforme Then
                    Dim cont2 As Integer
                    ' Created when missing or too small for this run: one slot for the current
                    ' year, two when the prior-year column is requested.
                    If infoRequest.MostrarDetalle Then
                        cont2 = 1
                        If infoRequest.ColumnaAñoAnterior = True Then cont2 = 2
                        If EtiquetasDetalle Is Nothing OrElse EtiquetasDetalle.Length < cont2 Then
                            EtiquetasDetalle = System.Array.CreateInstance(GetType(String), cont2)
                        End If
                    End If

                    'Generamos el informe
                    infoResult = objReports.GenerarInformeBalancePersonalizado(intExeReport, infoRequest, mdtDebe, Nothing)
                    ' A cancelled result keeps the title and labels from any earlier run and,
                    ' below, leaves the form open.
                    mblnCancelar = infoResult.CancelarImpresion
                    If Not mblnCancelar AndAlso Not infoResult.TitulosInforme Is Nothing Then
                        mstrTituloInforme = infoResult.TitulosInforme.TituloPrincipal & String.Empty
                    End If

                    'Obtenemos las cabeceras de las columnas
                    If Not mblnCancelar AndAlso Not (infoResult.Columnas Is Nothing OrElse infoResult.Columnas.Length <= 0) Then
                        Dim dataP As DataTable
                        Dim fi As Date
                        Dim ff As Date
                        Dim PrevEtiqueta1, PrevEtiqueta2 As String

                        ' The array is created when missing or when the column count changes;
                        ' otherwise it is reused and only cleared.
                        If maEtiquetasColumnas Is Nothing OrElse maEtiquetasColumnas.Length <> infoRequest.NColumnas Then
                            maEtiquetasColumnas = System.Array.CreateInstance(GetType(String), infoRequest.NColumnas)
                        End If
                        System.Array.Clear(maEtiquetasColumnas, 0, maEtiquetasColumnas.Length)

                        For cont = 0 To infoResult.Columnas.Length - 1
                            ' Posicion is one-based: a column at position 1 is stored at index 0,
                            ' so every position must lie between 1 and NColumnas or the assignment
                            ' throws and the Catch reports it.
                            maEtiquetasColumnas(infoResult.Columnas(cont).Posicion - 1) = infoResult.Columnas(cont).Etiqueta & String.Empty
                            ' Only total columns feed the detail labels, and only when detail is
                            ' requested; the fiscal year is re-read for each such column.
                            If infoRequest.MostrarDetalle AndAlso infoResult.Columnas(cont).Columna = enumbpTipoColumna.Total Then
                                Dim objE As New EjercicioContable
                                ' FechaDesde and FechaHasta of the current fiscal year bound the
                                ' in-year test below; if the year is not found, fi and ff keep
                                ' their previous values, Date.MinValue on the first pass.
                                dataP = objE.SelOnPrimaryKey(infoRequest.EjercicioActual)
                                If dataP.Rows.Count > 0 Then
                                    fi = CDate(dataP.Rows(0)("FechaDesde"))
                                    ff = CDate(dataP.Rows(0)("FechaHasta"))
                                Else
                                    ExpertisApp.GenerateMessage("El Ejercicio introducido no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If

                                If Not EtiquetasDetalle Is Nothing Then
                                    ' A total column reaching outside the year is taken as the
                                    ' prior-year one. Example: year 1 Jan to 31 Dec, a column
                                    ' starting the previous 1 Jan goes to PrevEtiqueta2; one
                                    ' starting 1 Jan of this year goes to PrevEtiqueta1.
                                    If (infoResult.Columnas(cont).FechaDesde < fi OrElse infoResult.Columnas(cont).FechaHasta > ff) Then
                                        PrevEtiqueta2 = infoResult.Columnas(cont).Etiqueta
                                    Else
                                        PrevEtiqueta1 = infoResult.Columnas(cont).Etiqueta
                                    End If

                                    ' Both slots are rewritten on every total column from the
                                    ' latest values, so slot 0 may be Nothing until an in-year
                                    ' total has been seen, and the last match of each kind wins.
                                    EtiquetasDetalle(0) = PrevEtiqueta1
                                    If infoRequest.ColumnaAñoAnterior Then
                                        EtiquetasDetalle(1) = PrevEtiqueta2
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
                ' Close runs the Closing handler with mblnCerrar True, so the form closes; the
                ' flag is then restated for the caller.
                If Not mblnCancelar Then
                    Me.Close()
                    mblnCancelar = False
                Else
                    mblnCancelar = True
                End If
            End If
        Catch ex As Exception
            mblnCancelar = True
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            objReports = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Besides filling the request, stores the text values (centres, works, month descriptions,
    ''' currency) that the read-only properties return, so it must run before the caller reads them.
    ''' </summary>
    Private Sub PrepararParametros(ByRef objBalanceInfoRequest As BalancePersonalizadoInfoRequest)
        If objBalanceInfoRequest Is Nothing Then
            objBalanceInfoRequest = New BalancePersonalizadoInfoRequest()
        End If
        objBalanceInfoRequest.IDBalance = FwiInforme.Text
        objBalanceInfoRequest.EjercicioActual = mstrEjercicioActual
        objBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Analitico
        objBalanceInfoRequest.TipoBalance = enumbpTipoBalance.pyl
        objBalanceInfoRequest.CGestionDesde = fwiCentroGestionDesde.Value & String.Empty                         'Centro Gestión Desde
        objBalanceInfoRequest.CGestionHasta = fwiCentroGestionHasta.Value & String.Empty                         'Centro Gestión Hasta
        mstrCGestionD = fwiCentroGestionDesde.Value & String.Empty
        mstrCGestionH = fwiCentroGestionHasta.Value & String.Empty

        ' Empty work fields become 0 through Nz; the text shown in the controls is kept separately
        ' for display.
        objBalanceInfoRequest.ObraDesde = CType(Nz(FwiIDObraDesde.Value, 0), Integer)
        objBalanceInfoRequest.ObraHasta = CType(Nz(FwiIDObraHasta.Value, 0), Integer)
        mstrObraDesde = FwiIDObraDesde.Text & String.Empty
        mstrObraHasta = FwiIDObraHasta.Text & String.Empty

        objBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.Mensual
        ' Months come from the lookup text; a non-numeric text makes CType throw, which
        ' cmbImprimir_Click catches and shows.
        objBalanceInfoRequest.MesDesde = CType(Nz(FwiPeriodoDesde.Text, 0), Integer)                                                 'Mes Desde
        objBalanceInfoRequest.MesHasta = CType(Nz(FwiPeriodoHasta.Text, 0), Integer)                                                 'Mes Hasta

        ' DescMesCierre of the selected rows is the month description exposed through Desde and
        ' Hasta.
        mstrPeriodoDesde = FwiPeriodoDesde.SelectedRow("DescMesCierre")
        mstrPeriodoHasta = FwiPeriodoHasta.SelectedRow("DescMesCierre")

        objBalanceInfoRequest.TipoFecha = enumbpTipoFecha.Contable                                        'Tipo Fecha 
        objBalanceInfoRequest.TipoMoneda = enumbpTipoMoneda.MonedaA                                       'Tipo Moneda

        ' The same currency task runs twice with Date.MinValue, once for the description and once
        ' for the number of decimals used for amounts.
        mstrDescMoneda = ExpertisApp.ExecuteTask(Of Date, General.MonedaInfo)(AddressOf General.Moneda.MonedaA, Date.MinValue).Texto
        mintNumDecimales = ExpertisApp.ExecuteTask(Of Date, General.MonedaInfo)(AddressOf General.Moneda.MonedaA, Date.MinValue).NDecimalesImporte


        objBalanceInfoRequest.MostrarDetalle = chkMostrarDetalle.Checked
        ' Each option flag is only ever set to True here; the caller passes a fresh request, so an
        ' unticked box leaves the request's default.
        If chkComparaAñoAnterior.Checked Then
            objBalanceInfoRequest.ColumnaAñoAnterior = True
        End If
        If chkAñadirColAcumulados.Checked Then
            objBalanceInfoRequest.ColumnaAcumulado = True
        End If
        If chkAñadirColumnaPorcentaje.Checked Then
            objBalanceInfoRequest.ColumnaPorcentaje = True
        End If
        If chkComparaPresupuesto.Checked Then
            objBalanceInfoRequest.ColumnaPresupuesto = True
        End If
        If chkMostrarVariaciones.Checked Then
            objBalanceInfoRequest.MostrarVariaciones = True
        End If
    End Sub
    ''' <summary>
    ''' Setting both flags lets the Closing handler allow the close and tells the caller not to
    ''' print.
    ''' </summary>
    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Try

            mblnCerrar = True
            mblnCancelar = True
            Me.Close()

        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses every close request until mblnCerrar is True, including the window's own close
    ''' button.
    ''' </summary>
    Private Sub FrmBalancePreImpresionAnalitico_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = Not (mblnCerrar)

    End Sub
End Class
End Namespace
