' Collects settings for an electronic accounts deposit, turns the selected balance reports into a
' table of code/value keys, writes those keys into an XML file through the file-model engine, zips
' the file and passes the zip to an external command-line client. On load the form reads the
' currency, the questionnaire types, the fiscal year's dates and the file parameters grid. Accept
' runs a fixed chain: check that the client executable exists, check that one balance definition
' matches each ticked report, save the parameters, build the keys in ObtenerClavesBalances, then
' run GenerarFicheroXML, which clears the old deposit, writes and zips DEPOSITO.xml and loads it.
' Form fields carry state between these steps: mdtBalances comes from ValidarBalances, the year
' dates come from load, and the client path, deposit name, working folder and zip path are each
' set by an earlier step and read by the Shell and Process calls.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports System.IO
Imports ICSharpCode.SharpZipLib

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Public Class frmRegistroMercantil
        Inherits FormBase

#Region "Atributos"

        ''' <summary>
        ''' Model code used three ways: as the primary key of the file model, as the IDTipoFichero
        ''' filter for its detail rows, and as the type passed in the generated file data.
        ''' </summary>
        Private Const cnMODELO_FICHERO_REGISTRO_MERCANTIL As String = "RM"
        ''' <summary>
        ''' Balance definitions that match the chosen questionnaire and the ticked reports.
        ''' ValidarBalances fills this table, and ObtenerClavesBalances and GenerarFicheroXML read
        ''' it afterwards, so validation must run first.
        ''' </summary>
        Dim mdtBalances As DataTable
        ''' <summary>
        ''' Start and end dates of the current fiscal year. Only LoadInfoEjercicio sets them, at
        ''' load; they stay at the default Date if the year is empty or not found.
        ''' </summary>
        Dim mFechaDesde As Date
        Dim mFechaHasta As Date
        ''' <summary>
        ''' Currency info fetched at load. Its NDecimalesImporte sets the rounding of every amount
        ''' written to the keys.
        ''' </summary>
        Dim MonInfoA As MonedaInfo

#End Region

#Region "Atributos Públicos"

        ''' <summary>
        ''' Exposes the fiscal year text box. LoadInfoEjercicio reads the box only during Load, so a
        ''' caller must set this property before the form loads for the year dates and the previous
        ''' year to be filled.
        ''' </summary>
        Public Property EjercicioActual() As String
            Get
                Return Me.txtEjercicio.Text
            End Get
            Set(ByVal value As String)
                Me.txtEjercicio.Text = value
            End Set
        End Property

#End Region

#Region "Constructores"

        Public Sub New()

            ' Llamada necesaria para el Diseñador.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

        End Sub

#End Region

#Region "Formulario"

        ''' <summary>
        ''' Load order matters: the currency must be present before any key amount is rounded, and
        ''' GenerarFicheroXML later needs the year dates. DesignMode skips all data access in the
        ''' designer.
        ''' </summary>
        Private Sub frmRegistroMercantil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            If Not DesignMode Then
                ' Carga ERP
                LoadERPData()

                ' Carga Enumerados
                LoadEnums()

                ' Carga Informacion de Ejercicio
                LoadInfoEjercicio()

                ' Carga Parametros Fichero Modelo
                LoadParametrosFicheroModelo()
            End If
        End Sub

        Private Sub LoadERPData()
            ' Asks the task engine for the currency info valid today.
            MonInfoA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo) _
                  (AddressOf Moneda.MonedaA, Today)
        End Sub

        ''' <summary>
        ''' Binds the questionnaire types and starts on Abreviado; cboTipoCuestionario_ValueChanged
        ''' sets which report check boxes apply to each type.
        ''' </summary>
        Private Sub LoadEnums()
            ' Tipo de Cuestionario
            cboTipoCuestionario.DataSource = New EnumData("enumTipoCuestionarioRM")
            cboTipoCuestionario.Value = enumTipoCuestionarioRM.Abreviado
        End Sub

        Private Sub LoadInfoEjercicio()
            ' The previous-year box is cleared first, so a missing or unknown year leaves it
            ' empty. An empty previous year later turns off the previous-year keys.
            txtEjercicioAnterior.Text = String.Empty

            If Length(Me.txtEjercicio.Text) > 0 Then
                ' Validar si existe el ejercicio
                Dim dtEjercicios As DataTable = New EjercicioContable().SelOnPrimaryKey(Me.txtEjercicio.Text)
                ' Only the first row of the primary-key lookup is used. When no row matches, the
                ' date fields keep their earlier values.
                If dtEjercicios.Rows.Count > 0 Then
                    mFechaDesde = CDate(dtEjercicios.Rows(0)("FechaDesde"))
                    mFechaHasta = CDate(dtEjercicios.Rows(0)("FechaHasta"))
                    ' Appending an empty string turns a DBNull previous year into empty text.
                    txtEjercicioAnterior.Text = dtEjercicios.Rows(0).Item("IDEjercicioAnterior") & String.Empty
                End If
            End If
        End Sub

        Private Sub LoadParametrosFicheroModelo()
            ' All file parameters are loaded and bound to the grid, then every column is hidden so
            ' that only the columns named by the model become visible.
            Dim dtParametros As DataTable = New FicheroParametros().Filter()
            Me.grdParametros.DataSource = dtParametros

            For Each dcColumn As DataColumn In dtParametros.Columns
                Me.grdParametros.Columns(dcColumn.ColumnName).Visible = False
            Next

            Dim dtDetalle As DataTable
            Dim f As New Filter
            ' Detail rows of this model whose type is PARAMETROS_ESTRUCTURA list which parameter
            ' columns the file structure uses.
            f.Add(New StringFilterItem("IDTipoFichero", cnMODELO_FICHERO_REGISTRO_MERCANTIL))
            f.Add(New NumberFilterItem("Tipo", FicherosModeloDetalle.enumTipoModeloDetalle.PARAMETROS_ESTRUCTURA))

            dtDetalle = New FicherosModeloDetalle().Filter(f)
            If dtDetalle.Rows.Count > 0 Then
                For Each dr As DataRow In dtDetalle.Rows
                    If Length(dr("Expresion")) > 0 Then
                        ' Expresion holds a column name in braces. Stripping the braces maps, for
                        ' example, {NIFDeclarante} to the grid column NIFDeclarante, which is then
                        ' made visible.
                        Dim Columna As String = (dr("Expresion") & String.Empty)
                        Columna = Columna.Replace("{", String.Empty)
                        Columna = Columna.Replace("}", String.Empty)

                        Me.grdParametros.Columns.Item(Columna).Visible = True
                    End If
                Next

                ' Company defaults are filled in only when three things hold: the model has
                ' structure-parameter rows, the SAAS parameter is on, and a parameter row exists.
                ' Only empty fields of the first row are filled, so values already saved are kept;
                ' the company Cif fills both the declarant and the representative NIF.
                If New Parametro().ExpertisSAAS AndAlso dtParametros.Rows.Count > 0 Then
                    Dim dtEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
                    If Not dtEmpresa Is Nothing AndAlso dtEmpresa.Rows.Count > 0 Then
                        If Length(dtParametros.Rows(0)("NIFDeclarante")) = 0 Then
                            dtParametros.Rows(0)("NIFDeclarante") = dtEmpresa.Rows(0)("Cif")
                        End If
                        If Length(dtParametros.Rows(0)("RazonSocialDeclarante")) = 0 Then
                            dtParametros.Rows(0)("RazonSocialDeclarante") = dtEmpresa.Rows(0)("DescEmpresa")
                        End If
                        If Length(dtParametros.Rows(0)("TelefonoContacto")) = 0 Then
                            dtParametros.Rows(0)("TelefonoContacto") = dtEmpresa.Rows(0)("Telefono")
                        End If
                        If Length(dtParametros.Rows(0)("NIFRepresentante")) = 0 Then
                            dtParametros.Rows(0)("NIFRepresentante") = dtEmpresa.Rows(0)("Cif")
                        End If
                    Else
                        ' Shown when the company data query returns nothing or no rows; the
                        ' parameters are then left as they are.
                        ExpertisApp.GenerateMessage("No se han configurado los datos de Datos Empresa.{0}Por favor, revise la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
                    End If
                End If
            End If
        End Sub

#End Region

#Region "Campos: cboTipoCuestionario_ValueChanged"

        ''' <summary>
        ''' Keeps the four report check boxes in line with the questionnaire type. Choosing
        ''' Completo_Informes_Gestion only shows a message and leaves the boxes as they were.
        ''' </summary>
        Private Sub cboTipoCuestionario_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipoCuestionario.ValueChanged
            If cboTipoCuestionario.Value = enumTipoCuestionarioRM.Completo_Informes_Gestion Then
                ExpertisApp.GenerateMessage("Esta opción no está disponible por el momento. Seleccione otro Tipo de Cuestionario.")
            Else
                ' Every box is first unchecked and disabled, so any type not listed below ends
                ' with no reports selected.
                Me.chkBalance.Checked = False
                Me.chkPYG.Checked = False
                Me.chkPatrimonioNeto.Checked = False
                Me.chkFlujoEfectivo.Checked = False

                Me.chkBalance.Enabled = False
                Me.chkPYG.Enabled = False
                Me.chkPatrimonioNeto.Enabled = False
                Me.chkFlujoEfectivo.Enabled = False

                Select Case cboTipoCuestionario.Value
                    ' Completo ticks and enables all four reports, including cash flows.
                    Case enumTipoCuestionarioRM.Completo
                        Me.chkBalance.Checked = True
                        Me.chkPYG.Checked = True
                        Me.chkPatrimonioNeto.Checked = True
                        Me.chkFlujoEfectivo.Checked = True

                        Me.chkBalance.Enabled = True
                        Me.chkPYG.Enabled = True
                        Me.chkPatrimonioNeto.Enabled = True
                        Me.chkFlujoEfectivo.Enabled = True
                    ' These two types use the balance sheet, profit and loss, and equity
                    ' statements; cash flows stays unchecked and disabled.
                    Case enumTipoCuestionarioRM.Completo_General, enumTipoCuestionarioRM.Abreviado
                        Me.chkBalance.Checked = True
                        Me.chkPYG.Checked = True
                        Me.chkPatrimonioNeto.Checked = True

                        Me.chkBalance.Enabled = True
                        Me.chkPYG.Enabled = True
                        Me.chkPatrimonioNeto.Enabled = True
                End Select
            End If
        End Sub

#End Region

#Region "Botones"

        Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' Reads the client executable path from the parameters into cnProgramaBatch, which
        ''' BorrarDeposito and CargarDeposito later run. Returns False, with a message, when no file
        ''' exists at that path.
        ''' </summary>
        Private Function ValidarInstalacionPasarelaRM() As Boolean
            Dim Resultado As Boolean = True
            cnProgramaBatch = New Parametro().ClienteDepositoDigital

            If Not File.Exists(cnProgramaBatch) Then
                Resultado = False
                ' The cursor is reset here because btnAceptar_Click sets the wait cursor before
                ' this call and does not reset it when this check fails.
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Debe instalar el Cliente de la aplicación 'Depósito Digital', o revise si el parámetro está correctamente configurado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return Resultado
        End Function

        ''' <summary>
        ''' Runs the whole export in order, and each failed check returns with the default cursor.
        ''' After key generation the form closes whether or not the XML step succeeded, since
        ''' GenerarFicheroXML reports problems only through messages.
        ''' </summary>
        Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
            Me.Cursor = Cursors.WaitCursor

            If ValidarInstalacionPasarelaRM() Then
                If ValidarBalances() Then
                    ' Both period boxes are required; PrepararParametrosBalance turns their values
                    ' into MesDesde and MesHasta.
                    If Length(Me.advPeriodoDesde.Text) = 0 OrElse Length(Me.advPeriodoHasta.Text) = 0 Then
                        ExpertisApp.GenerateMessage("Debe indicar los Períodos a presentar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Return
                    End If

                    ' Guardar parámetros
                    If Not Me.grdParametros.DataSource Is Nothing Then
                        ' The parameters are saved before generation because GenerarFicheroXML
                        ' reads them again from the database, for example EncodingXMLRM.
                        Dim neg As New FicheroParametros
                        neg.Update(Me.grdParametros.DataSource)
                    End If

                    ' Nothing here means a balance report failed and a message has already been
                    ' shown; no file is written then.
                    Dim dtClaves As DataTable = ObtenerClavesBalances()
                    If Not dtClaves Is Nothing Then
                        GenerarFicheroXML(dtClaves)
                    End If

                    Me.Cursor = Cursors.Default

                    Me.Close()
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

        End Sub

#End Region

#Region "Funciones auxiliares"

        ''' <summary>
        ''' Builds the filter TipoCuestionarioRM = selected type AND (any ticked report flag), then
        ''' checks that one definition comes back per ticked box. Example: with three boxes ticked,
        ''' f2 holds three items, so exactly three TipoBalance rows must match; two rows or four
        ''' rows both fail.
        ''' </summary>
        Private Function ValidarBalances() As Boolean
            Dim correcto As Boolean = True

            Dim f As New Filter
            f.Add(New NumberFilterItem("TipoCuestionarioRM", cboTipoCuestionario.Value))

            Dim f2 As New Filter(FilterUnionOperator.Or)
            If Me.chkBalance.Checked Then f2.Add(New BooleanFilterItem("BalanceSituacion", True))
            If Me.chkPYG.Checked Then f2.Add(New BooleanFilterItem("PerdidasYGanancias", True))
            If Me.chkPatrimonioNeto.Checked Then f2.Add(New BooleanFilterItem("PatrimonioNeto", True))
            If Me.chkFlujoEfectivo.Checked Then f2.Add(New BooleanFilterItem("FlujosEfectivo", True))
            f.Add(f2)

            ' The result is kept in mdtBalances even when the count check fails.
            mdtBalances = New TipoBalance().Filter(f)

            If mdtBalances.Rows.Count <> f2.Count Then
                ExpertisApp.GenerateMessage("Debe indicar los Balances de Situación, Pérdidas y Ganancias, Flujos de Efectivo y Patrimonio Neto correspondientes al tipo de cuestionario seleccionado.")
                correcto = False
            End If

            Return correcto
        End Function

        ''' <summary>
        ''' Builds the key table in two passes over mdtBalances. The first pass adds one header key
        ''' per balance that has a ClaveRM; the second adds the report lines of each balance. An
        ''' error in any report stops the whole run and returns Nothing.
        ''' </summary>
        Private Function ObtenerClavesBalances() As DataTable
            Dim dtClaves As DataTable = CrearEstructuraDtClaves()

            If Not mdtBalances Is Nothing AndAlso mdtBalances.Rows.Count > 0 Then
                For Each drBalance As DataRow In mdtBalances.Rows
                    GenerarClavesInfoCabeceraBalance(drBalance, dtClaves)
                Next

                ' One report object is reused for all balances. The request from
                ' PrepararParametrosBalance sets up the report before it is generated.
                Dim rpt As New clsReports()
                Dim dtBalance, dtDetalle As DataTable
                Dim oBalanceGenerico As DataInPutBalanceElectronico
                Dim requestBalancePersonalizado As BalancePersonalizadoInfoRequest

                For Each drBalance As DataRow In mdtBalances.Rows
                    Try
                        requestBalancePersonalizado = PrepararParametrosBalance(drBalance)
                        rpt.EstablecerInformeBalancePersonalizado(requestBalancePersonalizado, drBalance("TipoBalance"))

                        ' The report call is given dtBalance and dtDetalle; the table passed as
                        ' dtBalance becomes DatosBalance of the input object built next.
                        rpt.GenerarInformeBalancePersonalizado(CInt(drBalance("TipoBalance")), requestBalancePersonalizado, dtBalance, dtDetalle)

                        oBalanceGenerico = New DataInPutBalanceElectronico(drBalance, dtBalance, dtClaves, Me.txtEjercicio.Text, txtEjercicioAnterior.Text)

                        GenerarClavesInfoDetalleBalance(oBalanceGenerico)

                        ' The input object holds the same DataTable reference as dtClaves, so
                        ' after this assignment dtClaves still points at the table the detail keys
                        ' were added to.
                        dtClaves = oBalanceGenerico.Claves
                    Catch ex As Exception
                        ExpertisApp.GenerateMessage("Se ha producido un error al ejecutar los Balances." & vbNewLine & ex.Message)
                        Return Nothing
                    End Try
                Next

                ' Only the default view is sorted, by EjercicioAnterior; the rows themselves stay
                ' in insertion order.
                dtClaves.DefaultView.Sort = "EjercicioAnterior"
            End If

            Return dtClaves
        End Function

        ''' <summary>
        ''' Codigo is the key code, Valor its text value, and EjercicioAnterior marks keys for the
        ''' previous year. Header keys leave that flag unset.
        ''' </summary>
        Private Function CrearEstructuraDtClaves() As DataTable
            Dim dtClaves As New DataTable
            dtClaves.Columns.Add("Codigo", GetType(String))
            dtClaves.Columns.Add("Valor", GetType(String))
            dtClaves.Columns.Add("EjercicioAnterior", GetType(Boolean))

            Return dtClaves
        End Function

        ''' <summary>
        ''' Builds the report request for one balance definition: no comparison period, accrual
        ''' dates, non-official entries omitted, amounts in euros and the previous-year column on.
        ''' Cash flow is grouped; every other type is detailed.
        ''' </summary>
        Private Function PrepararParametrosBalance(ByVal drTipoBalance As DataRow) As BalancePersonalizadoInfoRequest
            Dim request As New BalancePersonalizadoInfoRequest

            request.IDBalance = CStr(drTipoBalance("IDInforme"))
            request.EjercicioActual = Me.txtEjercicio.Text

            'Tipo de Balance a generar
            request.TipoBalance = CType(Nz(drTipoBalance("TipoBalance"), BusinessEnum.enumbpTipoBalance.SinDefinir), BusinessEnum.enumbpTipoBalance)

            'Tipo de período comparativo
            request.TipoPeriodo = BusinessEnum.enumbpTipoPeriodo.SinComparativo

            'Mes desde, hasta el que se desea realizar el balance
            request.MesDesde = CInt(Nz(Me.advPeriodoDesde.Text, 0))

            ' For a balance sheet, the year's closing records with both dates null are read,
            ' ordered by Secuencia. When there are exactly three, the end month is the IDMesCierre
            ' of the second one; otherwise the user's end period is used. Example: closings with
            ' IDMesCierre 12, 13 and 14 in that sequence give MesHasta 13.
            If CBool(drTipoBalance("BalanceSituacion")) Then
                Dim f As New Filter
                f.Add(New StringFilterItem("IDEjercicio", request.EjercicioActual))
                f.Add(New IsNullFilterItem("FechaDesde"))
                f.Add(New IsNullFilterItem("FechaHasta"))

                Dim dtCierresEjercicio As DataTable = New Cierre().Filter(f, "Secuencia")
                If dtCierresEjercicio.Rows.Count = 3 Then
                    request.MesHasta = CInt(dtCierresEjercicio.Rows(1)("IDMesCierre"))
                Else
                    request.MesHasta = CInt(Nz(Me.advPeriodoHasta.Text, 0))
                End If
            Else
                request.MesHasta = CInt(Nz(Me.advPeriodoHasta.Text, 0))
            End If

            request.OmitirNoOficial = True

            request.TipoFecha = BusinessEnum.enumbpTipoFecha.Devengo

            'Forma de impresión del Balance
            request.TipoMoneda = BusinessEnum.enumbpTipoMoneda.Euros 'Euros = 0 | Miles de euros = 1

            'Tipo de impresión del Balance
            If request.TipoBalance = BusinessEnum.enumbpTipoBalance.FlujoEfectivo Then ' Para el Flujo de Efecivo
                request.TipoInforme = BusinessEnum.enumbpTipoInforme.Agrupado
            Else
                request.TipoInforme = BusinessEnum.enumbpTipoInforme.Detallado
            End If
            request.ColumnaAñoAnterior = True

            Return request
        End Function

        ''' <summary>
        ''' Adds one header key, with Valor 1, for each balance whose definition has a ClaveRM;
        ''' EjercicioAnterior is left unset.
        ''' </summary>
        Public Sub GenerarClavesInfoCabeceraBalance(ByVal drBalance As DataRow, ByVal dtClaves As DataTable)

            ' Generar Mercantil Cabecera
            If Length(drBalance.Item("ClaveRM")) > 0 Then
                Dim drNewClave As DataRow = dtClaves.NewRow()
                drNewClave("Codigo") = drBalance.Item("ClaveRM")
                drNewClave("Valor") = 1
                dtClaves.Rows.Add(drNewClave)
            End If
        End Sub

        ''' <summary>
        ''' Turns report lines into keys. Balance sheet and profit and loss use one code per line,
        ''' and equity spreads each line across the equity accounts. A balance flagged only for cash
        ''' flows adds no detail keys here.
        ''' </summary>
        Private Sub GenerarClavesInfoDetalleBalance(ByVal data As DataInPutBalanceElectronico)
            If data.BalanceSituacion OrElse data.PerdidasYGanancias Then
                ' Generar Mercantil Detalle
                Dim drNewClave As DataRow
                For Each dr As DataRow In data.DatosBalance.Rows
                    ' Current-year key, written only for lines with a ClaveRM and a non-zero
                    ' Saldo2. Example: Saldo2 1234.5 with two decimals gives Valor 1234.5, with
                    ' any comma from the current culture replaced by a dot.
                    If Length(dr.Item("ClaveRM")) > 0 AndAlso Nz(dr.Item("Saldo2"), 0) <> 0 Then
                        'Tipo de documento, Explicación
                        drNewClave = data.Claves.NewRow
                        drNewClave("Codigo") = dr.Item("ClaveRM")
                        drNewClave("Valor") = Microsoft.VisualBasic.Replace(xRound(CDbl(dr.Item("Saldo2")), MonInfoA.NDecimalesImporte), ",", ".")
                        drNewClave("EjercicioAnterior") = False
                        data.Claves.Rows.Add(drNewClave)
                    End If

                    ' Previous-year key, written only when a previous year is known and Saldo1 is
                    ' non-zero. A 9 is appended to the code, so ClaveRM 11000 becomes 110009.
                    If Length(data.EjercicioAnterior) > 0 AndAlso Nz(dr.Item("Saldo1"), 0) <> 0 Then
                        'Tipo de documento, Explicación
                        drNewClave = data.Claves.NewRow
                        drNewClave("Codigo") = dr.Item("ClaveRM") & "9"
                        drNewClave("Valor") = Microsoft.VisualBasic.Replace(xRound(CDbl(dr.Item("Saldo1")), MonInfoA.NDecimalesImporte), ",", ".")
                        drNewClave("EjercicioAnterior") = True
                        data.Claves.Rows.Add(drNewClave)
                    End If
                Next
            ElseIf data.PatrimonioNeto Then
                ' The equity accounts define the amount columns: account N is read from column
                ' Saldo(N-1), so account 3 reads Saldo2.
                Dim dtCuentas As DataTable = New CuentasPatrimonio().Filter()
                Dim IDCuentaPatrimonio As Integer
                Dim strClaveRM As String
                Dim strClavePatrimonio As String
                Dim strTipoPatrimonio As String
                Dim drNewClave As DataRow
                Dim ImporteCuenta As Double

                For Each dr As DataRow In data.DatosBalance.Rows
                    ' ClaveRM takes the form prefix/type and is split at the first slash. Example:
                    ' PN1/AÑO gives prefix PN1 and type AÑO. Without a slash, or with the slash at
                    ' the start, both parts stay empty and neither branch below sets a code.
                    strClaveRM = dr.Item("ClaveRM") & String.Empty
                    IDCuentaPatrimonio = strClaveRM.IndexOf("/")
                    strClavePatrimonio = String.Empty
                    strTipoPatrimonio = String.Empty
                    If Length(strClaveRM) > 0 Then
                        If IDCuentaPatrimonio > 0 Then
                            strClavePatrimonio = strClaveRM.Substring(0, IDCuentaPatrimonio)
                            strTipoPatrimonio = strClaveRM.Substring(IDCuentaPatrimonio + 1, strClaveRM.Length - IDCuentaPatrimonio - 1)
                        End If

                        ' Sum of this line's amounts across all accounts, used for the total key
                        ' after the loop.
                        ImporteCuenta = 0.0
                        For Each drCuenta As DataRow In dtCuentas.Rows
                            ' Only non-zero account amounts become keys; zero amounts are neither
                            ' written nor added to the total.
                            If Length(dr.Item("ClaveRM")) > 0 AndAlso Nz(dr.Item("Saldo" & CStr(CInt(drCuenta.Item("IDCuentaPatrimonio")) - 1)), 0) <> 0 Then
                                'Tipo de documento, Explicación
                                drNewClave = data.Claves.NewRow
                                ' A code is the prefix plus the two-digit account number, with 9
                                ' appended for the previous year. Account 3 of PN1 gives PN103 for
                                ' AÑO and PN1039 for AÑO-1; any other type text leaves the code
                                ' unset.
                                If strTipoPatrimonio = "AÑO" Then
                                    drNewClave("Codigo") = strClavePatrimonio & String.Empty & Format(CInt(drCuenta.Item("IDCuentaPatrimonio")), "0#")
                                ElseIf strTipoPatrimonio = "AÑO-1" Then
                                    drNewClave("Codigo") = strClavePatrimonio & String.Empty & Format(CInt(drCuenta.Item("IDCuentaPatrimonio")), "0#") & "9"
                                End If

                                If Length(drNewClave("Codigo")) > 0 Then
                                    ' The amount is rounded to the currency's decimals and written
                                    ' with FormatoNumericoTexto, so Valor has a dot and two
                                    ' decimals; for example, 1500 becomes 1500.00.
                                    Dim ImporteClave As Double = xRound(CDbl(dr.Item("Saldo" & CStr(CInt(drCuenta.Item("IDCuentaPatrimonio")) - 1)) & String.Empty), MonInfoA.NDecimalesImporte)
                                    drNewClave("Valor") = FormatoNumericoTexto(CDbl(CStr(ImporteClave)))
                                    ImporteCuenta += ImporteClave
                                    data.Claves.Rows.Add(drNewClave)
                                End If
                            End If
                        Next

                        'Totalizamos la cuenta patrimonio
                        drNewClave = data.Claves.NewRow
                        ' The total key uses the number after the last account: with eight
                        ' accounts, PN1 gives PN109 for AÑO and PN1099 for AÑO-1. The total is
                        ' added even when the sum is zero, as long as a code was built.
                        If strTipoPatrimonio = "AÑO" Then
                            drNewClave("Codigo") = strClavePatrimonio & String.Empty & Format(dtCuentas.Rows.Count + 1, "0#")
                        ElseIf strTipoPatrimonio = "AÑO-1" Then
                            drNewClave("Codigo") = strClavePatrimonio & String.Empty & Format(dtCuentas.Rows.Count + 1, "0#") & "9"
                        End If

                        drNewClave("Valor") = FormatoNumericoTexto(xRound(ImporteCuenta, MonInfoA.NDecimalesImporte))
                        If Length(drNewClave("Codigo")) > 0 Then
                            data.Claves.Rows.Add(drNewClave)
                        End If
                    End If
                Next

            End If
        End Sub

        ''' <summary>
        ''' Formats an amount with a dot as decimal separator and exactly two decimals, whatever the
        ''' user's culture, so 1234.5 becomes 1234.50. It swaps a modified clone of the thread
        ''' culture in for the Format call and restores the original afterwards.
        ''' </summary>
        Public Shared Function FormatoNumericoTexto(ByVal Importe As Double) As String
            Dim cultureLocalSettings As System.Globalization.CultureInfo
            Dim cultureFormatsImport As System.Globalization.CultureInfo

            Dim ImportFormatString As String = "###0.00"
            cultureLocalSettings = Threading.Thread.CurrentThread.CurrentCulture.Clone()
            cultureFormatsImport = cultureLocalSettings.Clone()
            cultureFormatsImport.NumberFormat.NumberDecimalSeparator = "."
            cultureFormatsImport.NumberFormat.NumberGroupSeparator = ","
            ' The thread culture is changed because VB Format uses the current culture; it is put
            ' back right after the call.
            Threading.Thread.CurrentThread.CurrentCulture = cultureFormatsImport

            Dim cad As String = String.Empty
            cad = Format(Importe, ImportFormatString)

            Threading.Thread.CurrentThread.CurrentCulture = cultureLocalSettings

            Return cad
        End Function

        ''' <summary>
        ''' Checks the model and its detail, fills the structure the model engine expects, generates
        ''' the data, then writes, zips and loads the file. Each missing setting ends with a message
        ''' and no file.
        ''' </summary>
        Private Sub GenerarFicheroXML(ByVal dtClavesBalances As DataTable)
            Dim cnBusinessFicherosModelo As New FicherosModelo

            Dim dtModelo As DataTable
            dtModelo = cnBusinessFicherosModelo.SelOnPrimaryKey(cnMODELO_FICHERO_REGISTRO_MERCANTIL)
            If dtModelo.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No se ha especificado el Modelo del Fichero {0}.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Quoted(cnMODELO_FICHERO_REGISTRO_MERCANTIL))
            Else
                Dim dtDetalle As DataTable
                dtDetalle = New FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", cnMODELO_FICHERO_REGISTRO_MERCANTIL))
                If dtDetalle.Rows.Count = 0 Then
                    ExpertisApp.GenerateMessage("No se ha especificado el detalle del Modelo del Fichero {0}.", MessageBoxButtons.OK, MessageBoxIcon.Warning, Quoted(cnMODELO_FICHERO_REGISTRO_MERCANTIL))
                Else
                    ' Only the first detail row's RutaFichero is used, both here and as the output
                    ' folder below.
                    If Length(dtDetalle.Rows(0).Item("RutaFichero")) = 0 Then
                        ExpertisApp.GenerateMessage("Debe especificar la ruta del fichero.")
                    ElseIf mdtBalances.Rows.Count = 0 Then
                        ExpertisApp.GenerateMessage("Debe indicar los Balances de Situación, Pérdidas y Ganancias y Patrimonio Neto correspondientes al tipo de cuestionario seleccionado.")
                    Else
                        Dim FinDataFile As FicherosModeloDetalle.EstFinalDataFile = New FicherosModeloDetalle.EstFinalDataFile
                        FinDataFile.IDTipoFichero = cnMODELO_FICHERO_REGISTRO_MERCANTIL

                        FinDataFile.PeriodoDeclaracion = CType(dtModelo.Rows(0).Item("PeriodoDeclaracion"), BusinessEnum.enumFichPeriodoDeclaracion)

                        ' The declaration year is taken from the end date of the current fiscal
                        ' year, loaded at startup.
                        FinDataFile.AñoDeclaracionIVA = mFechaHasta.Year

                        ' The previous year's dates are looked up again here. If that year is
                        ' empty or unknown, they stay unset.
                        If Length(Me.txtEjercicioAnterior.Text) > 0 Then
                            ' Validar si existe el ejercicio
                            Dim dtEjercicios As DataTable = New EjercicioContable().SelOnPrimaryKey(Me.txtEjercicioAnterior.Text)
                            If dtEjercicios.Rows.Count > 0 Then
                                FinDataFile.FechaDesdeAnterior = dtEjercicios.Rows(0)("FechaDesde")
                                FinDataFile.FechaHastaAnterior = dtEjercicios.Rows(0)("FechaHasta")
                            End If
                        End If
                        FinDataFile.FechaDesde = mFechaDesde
                        FinDataFile.FechaHasta = mFechaHasta

                        FinDataFile.TipoSalida = CType(dtModelo.Rows(0).Item("TipoSalida"), BusinessEnum.enumTipoSalidaFicheroDeclaracion)

                        ' The questionnaire fields, the key table and the four report flags are
                        ' set only when an item is selected. Each flag is on when at least one
                        ' chosen balance definition has that flag.
                        If Not Me.cboTipoCuestionario.SelectedItem Is Nothing Then
                            FinDataFile.TipoCuestionarioRMDesc = CStr(Me.cboTipoCuestionario.SelectedItem("Text") & String.Empty)
                            FinDataFile.TipoCuestionarioRM = CInt(Me.cboTipoCuestionario.SelectedItem("Value"))

                            FinDataFile.ClavesBalances = dtClavesBalances

                            Dim drClaves() As DataRow
                            drClaves = mdtBalances.Select("BalanceSituacion<>0")
                            If Not drClaves Is Nothing AndAlso drClaves.Length > 0 Then
                                FinDataFile.Balance = True
                            End If

                            drClaves = mdtBalances.Select("PerdidasYGanancias<>0")
                            If Not drClaves Is Nothing AndAlso drClaves.Length > 0 Then
                                FinDataFile.PYG = True
                            End If

                            drClaves = mdtBalances.Select("PatrimonioNeto<>0")
                            If Not drClaves Is Nothing AndAlso drClaves.Length > 0 Then
                                FinDataFile.Patrimonio = True
                            End If

                            drClaves = mdtBalances.Select("FlujosEfectivo<>0")
                            If Not drClaves Is Nothing AndAlso drClaves.Length > 0 Then
                                FinDataFile.FlujosEfectivo = True
                            End If
                        End If

                        ' The model engine turns FinDataFile into the file data, including DtDatos
                        ' rows that pair each expression with its resolved value.
                        Dim DatosFichero As FicherosModeloDetalle.EstDatosFichero = ProcessGenerarFichero(FinDataFile)

                        Dim NIFEmpresaDeclarante As String = String.Empty

                        ' The resolved {NIFDeclarante} value, if there is one, becomes a subfolder
                        ' of the model's path and is created when missing. For example, folder D
                        ' and NIF N give D\N\DEPOSITO.xml.
                        If Not DatosFichero Is Nothing AndAlso Not DatosFichero.DtDatos Is Nothing AndAlso DatosFichero.DtDatos.Rows.Count > 0 Then
                            Dim drNIF() As DataRow = DatosFichero.DtDatos.Select("Expresion='{NIFDeclarante}'")
                            If drNIF.Length > 0 Then
                                NIFEmpresaDeclarante = (drNIF(0).Item("Dato") & String.Empty)
                            End If
                        End If

                        DatosFichero.StrRutaFichero = CStr(dtDetalle.Rows(0).Item("RutaFichero"))

                        If Length(NIFEmpresaDeclarante) > 0 Then
                            If Not Directory.Exists(DatosFichero.StrRutaFichero & "\" & NIFEmpresaDeclarante) Then
                                Directory.CreateDirectory(DatosFichero.StrRutaFichero & "\" & NIFEmpresaDeclarante)
                            End If
                            DatosFichero.StrRutaFichero = DatosFichero.StrRutaFichero & "\" & NIFEmpresaDeclarante
                        End If

                        ' The file name is fixed; CrearArchivoZip looks for exactly this name in
                        ' the working folder.
                        DatosFichero.StrFichero = "DEPOSITO.xml"

                        Dim File As String = DatosFichero.StrRutaFichero & "\" & DatosFichero.StrFichero

                        'Grabar datos fichero
                        Dim dtParametros As DataTable = New FicheroParametros().Filter()
                        If dtParametros.Rows.Count > 0 Then
                            If Length(dtParametros.Rows(0).Item("EncodingXMLRM")) > 0 Then
                                ' The working folder is the output folder with a trailing
                                ' backslash. CrearArchivoZip searches it, and CargarDeposito
                                ' writes its log there.
                                cnDirectorioTrabajo = DatosFichero.StrRutaFichero & "\"

                                ' Sets the deposit name from the company CIF. BorrarDeposito and
                                ' CargarDeposito both need it, so this must run before them.
                                Dim bValidarDatosDeposito As Boolean = CompletarDatosDeposito()
                                If bValidarDatosDeposito Then
                                    ' The existing deposit of that name is removed before the new
                                    ' file is written and loaded.
                                    BorrarDeposito()

                                    ' The steps from here run in order: write the XML with the
                                    ' configured encoding, zip it, then load the zip. A failure at
                                    ' any step stops the later ones, and the success message
                                    ' appears only after loading returns True.
                                    If Not Cyrinex.Expertis.Application.ERP.CommonClasses.FicherosDinamicos.CrearFicheroXML(DatosFichero, File, DatosFichero.XmlDoc, CStr(dtParametros.Rows(0).Item("EncodingXMLRM"))) Then
                                        ExpertisApp.GenerateMessage("Se ha producido un error al generar el fichero XML.")
                                    Else
                                        If CrearArchivoZip(File) Then
                                            If CargarDeposito() Then
                                                ExpertisApp.GenerateMessage("Se ha generado el fichero XML correctamente.")
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ExpertisApp.GenerateMessage("Debe configurar el parámetro 'EncodingXMLRM' de la tabla tbFicherosParametros.")
                            End If
                        Else
                            ExpertisApp.GenerateMessage("Debe configurar los parámetros de la tabla tbFicherosParametros.")
                        End If

                    End If
                End If
            End If

        End Sub

#Region "Registro Mercantil Pasarela"

        ''' <summary>
        ''' Requires a company row with both a description and a CIF; the CIF becomes
        ''' cnNombreDeposito.
        ''' </summary>
        Private Function CompletarDatosDeposito() As Boolean
            Dim bCorrecto As Boolean = True

            Dim dtEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
            If dtEmpresa.Rows.Count > 0 AndAlso Length(dtEmpresa.Rows(0).Item("DescEmpresa")) > 0 AndAlso Length(dtEmpresa.Rows(0).Item("CIF")) > 0 Then
                cnNombreDeposito = CStr(dtEmpresa.Rows(0).Item("CIF"))
            Else
                ExpertisApp.GenerateMessage("Falta por informar el CIF y/o la Descripción de la Empresa.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                bCorrecto = False
            End If

            Return bCorrecto
        End Function

        ''' <summary>
        ''' These fields are shared between the deposit steps: the client path comes from
        ''' ValidarInstalacionPasarelaRM, the deposit name from CompletarDatosDeposito, the zip path
        ''' from CrearArchivoZip and the working folder from GenerarFicheroXML.
        ''' </summary>
        Dim cnProgramaBatch As String = ""
        Dim cnNombreDeposito As String = ""

        Dim cnFicheroZip As String = ""

        Dim cnDirectorioTrabajo As String = ""

        Private Sub BorrarDeposito()
            ' Runs the client with /BORRAR for the deposit name, minimized, and waits for it to
            ' finish; its result is not checked.
            Shell(cnProgramaBatch & " /BORRAR /NOMBRE:" & cnNombreDeposito, AppWinStyle.MinimizedFocus, True)
        End Sub

        ''' <summary>
        ''' Runs the client hidden with /CARGAR, using the zip from CrearArchivoZip as input and
        ''' DEPOSITO.log in the working folder for errors, and waits for it to finish.
        ''' </summary>
        Private Function CargarDeposito() As Boolean
            Dim bCorrecto As Boolean = True

            Dim strFicheroLog As String = cnDirectorioTrabajo & "DEPOSITO.log"
            Dim psiDepositoDigital As New ProcessStartInfo()
            psiDepositoDigital.WindowStyle = ProcessWindowStyle.Hidden
            psiDepositoDigital.FileName = cnProgramaBatch
            psiDepositoDigital.Arguments = " /CARGAR /NOMBRE:" & cnNombreDeposito & " /DATOSENTRADA:" & cnFicheroZip & " /ERRORES:" & strFicheroLog
            Dim procDeposito As System.Diagnostics.Process = System.Diagnostics.Process.Start(psiDepositoDigital)
            procDeposito.WaitForExit()

            ' Exit codes 0 to 2 count as success and anything above 2 as failure. The value -1 is
            ' kept only if the process has not exited.
            Dim intSalidaYogile As Integer = -1
            If procDeposito.HasExited Then
                intSalidaYogile = procDeposito.ExitCode
            End If
            If intSalidaYogile > 2 Then
                ExpertisApp.GenerateMessage("No se ha podido cargar el depósito. Consulte el fichero de errores {0}.", MessageBoxButtons.OK, MessageBoxIcon.Error, strFicheroLog)
                bCorrecto = False
            End If

            Return bCorrecto
        End Function

        ''' <summary>
        ''' Zips DEPOSITO.xml from the working folder into a zip named after the given file, in the
        ''' same folder, and records the zip path in cnFicheroZip for CargarDeposito.
        ''' </summary>
        Private Function CrearArchivoZip(ByVal PathCompletoFichero As String) As Boolean
            Dim strZip As Zip.ZipOutputStream = Nothing
            Dim bCorrecto As Boolean

            Try
                bCorrecto = True
                ' InStrRev is 1-based, so posSep - 1 is the length up to the last backslash. For
                ' D\N\DEPOSITO.xml, posSep is 4 and the folder is D\N, which gives
                ' D\N\DEPOSITO.zip.
                Dim posSep As Integer = InStrRev(PathCompletoFichero, "\")
                Dim PathFichero As String = PathCompletoFichero.Substring(0, posSep - 1)
                Dim NombreFichero As String = Path.GetFileNameWithoutExtension(PathCompletoFichero)
                Dim Files(0) As String
                ' Directory.GetFiles replaces the one-element array. The search pattern is an
                ' exact name with no wildcards, so at most one file is zipped.
                Files = Directory.GetFiles(cnDirectorioTrabajo, "DEPOSITO.xml")
                cnFicheroZip = PathFichero & "\" & NombreFichero & ".zip"

                strZip = New Zip.ZipOutputStream(File.Create(cnFicheroZip))
                For Each Filex As String In Files
                    Dim fsFichero As FileStream = File.OpenRead(Filex)
                    ' The whole file is read into a buffer of its length. The entry keeps the name
                    ' DEPOSITO.xml, the file's last write time and its size.
                    Dim Filedata(Convert.ToInt32(fsFichero.Length - 1)) As Byte
                    fsFichero.Read(Filedata, 0, Filedata.Length)
                    Dim ZIPEntry As New Zip.ZipEntry("DEPOSITO.xml")
                    Dim objFSInfo As New IO.FileInfo(Filex)
                    ZIPEntry.DateTime = objFSInfo.LastWriteTime
                    ZIPEntry.Size = fsFichero.Length
                    fsFichero.Close()

                    strZip.PutNextEntry(ZIPEntry)
                    strZip.Write(Filedata, 0, Filedata.Length)
                Next

            Catch ex As Exception
                ExpertisApp.GenerateMessage("No se ha podido crear el archivo zip. " & vbNewLine & (ex.Message))
                bCorrecto = False
            Finally
                If Not strZip Is Nothing Then
                    strZip.Finish()
                    strZip.Close()
                End If
            End Try

            Return bCorrecto
        End Function

#End Region

#End Region

#Region "Carga del nuevo fichero modelo electrónico"

        ''' <summary>
        ''' Passes the file data to GenerarDatosFichero and returns its result.
        ''' </summary>
        Public Function ProcessGenerarFichero(ByVal data As FicherosModeloDetalle.EstFinalDataFile) As FicherosModeloDetalle.EstDatosFichero
            Dim strFichero As New FicherosModeloDetalle.EstDatosFichero

            strFichero = GenerarDatosFichero(data)

            Return strFichero
        End Function

        Private Function GenerarDatosFichero(ByVal data As FicherosModeloDetalle.EstFinalDataFile) As FicherosModeloDetalle.EstDatosFichero
            ' Runs GenerarFicheroModeloRM through the task engine with the filled structure.
            Return ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, FicherosModeloDetalle.EstDatosFichero) _
                      (AddressOf FicherosModeloDetalle.GenerarFicheroModeloRM, data)
        End Function

        ''' <summary>
        ''' Carries one balance's definition row, its report lines and the shared key table into
        ''' GenerarClavesInfoDetalleBalance. The four report flags are read from the definition row.
        ''' </summary>
        Public Class DataInPutBalanceElectronico
            Public CabeceraBalance As DataRow
            Public DatosBalance As DataTable
            Public BalanceSituacion As Boolean
            Public PerdidasYGanancias As Boolean
            Public PatrimonioNeto As Boolean
            Public FlujosEfectivo As Boolean
            Public EjercicioActual As String
            Public EjercicioAnterior As String
            Public AnioActual As Integer

            Public Claves As DataTable

            Public Sub New(ByVal CabeceraBalance As DataRow, ByVal DatosBalance As DataTable, _
                   ByVal Claves As DataTable, ByVal EjercicioActual As String, Optional ByVal EjercicioAnterior As String = Nothing)

                MyClass.CabeceraBalance = CabeceraBalance
                MyClass.DatosBalance = DatosBalance
                MyClass.BalanceSituacion = CBool(CabeceraBalance.Item("BalanceSituacion"))
                MyClass.PerdidasYGanancias = CBool(CabeceraBalance.Item("PerdidasYGanancias"))
                MyClass.FlujosEfectivo = CBool(CabeceraBalance.Item("FlujosEfectivo"))
                MyClass.PatrimonioNeto = CBool(CabeceraBalance.Item("PatrimonioNeto"))
                MyClass.EjercicioActual = EjercicioActual
                ' An empty previous year leaves EjercicioAnterior as Nothing, which turns off the
                ' previous-year keys for the balance sheet and profit and loss.
                If Length(EjercicioAnterior) > 0 Then
                    MyClass.EjercicioAnterior = EjercicioAnterior
                End If
                ' Stores the same table reference that was passed in, so keys added through Claves
                ' land in the caller's table.
                MyClass.Claves = Claves
            End Sub
        End Class

#End Region

    End Class

End Namespace
