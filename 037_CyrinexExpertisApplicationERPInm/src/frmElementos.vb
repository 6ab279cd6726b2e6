' Builds a grid of depreciable elements from invoice data supplied by the caller, lets the user
' complete and check each row, then gives every row a counter-based ID and inserts them all. The
' caller sets AgruparPor, DtContador and GuidElementos before showing the form, because Load calls
' LoadForm, which reads them to query the rows and also finds the default fiscal year and its
' auxiliary digit count. Grid events limit which cells can be edited and normalize account codes.
' Accept runs VerifyData and then SaveData, and SaveData relies on the MBlnPasoAMat flag that
' VerifyData sets to choose the insert task. Option Compare Text makes the string comparisons in
' this class case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.FinancieroGeneral
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio.ElementoAmortizable
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class frmElementos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Grouping value from AgruparPor, passed unchanged to the query in LoadForm.
    ''' </summary>
    Protected MBlnAgruparPor As Integer
    Protected MDtContador As DataTable
    Protected MGuidElementos As Guid
#Region " Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' These write-only setters must run before the form loads, since LoadForm reads their fields
    ''' once at Load and never again.
    ''' </summary>
    Public WriteOnly Property AgruparPor() As Integer
        Set(ByVal Value As Integer)
            MBlnAgruparPor = Value
        End Set
    End Property

    Public WriteOnly Property DtContador() As DataTable
        Set(ByVal Value As DataTable)
            MDtContador = Value
        End Set
    End Property

    Public WriteOnly Property GuidElementos() As Guid
        Set(ByVal Value As Guid)
            MGuidElementos = Value
        End Set
    End Property

    Protected MDtElementos As DataTable
    ''' <summary>
    ''' Nothing until LoadForm runs; after a successful Accept on the non-material path it is
    ''' reassigned to the grid's table.
    ''' </summary>
    Public ReadOnly Property Elementos() As DataTable
        Get
            Return MDtElementos
        End Get
    End Property

    Protected MStrEjerActual As String
    ''' <summary>
    ''' Stays 0 if the default fiscal year row is not found, and that 0 is then what account-code
    ''' expansion in GridElementos_UpdatingCell uses.
    ''' </summary>
    Protected MIntDigitosAuxiliar As Integer
    ''' <summary>
    ''' Written only by VerifyData and read by SaveData, so SaveData is only meaningful right after
    ''' a VerifyData that returned True.
    ''' </summary>
    Protected MBlnPasoAMat As Boolean

    Protected Overridable Sub LoadForm()
        Dim DtEjerActual As DataTable
        Dim objEjerActual As New EjercicioContable
        Dim dtQuery As System.Data.DataTable

        ' The default fiscal year is looked up for today's date, and all account validation and
        ' account searches in this form use it.
        MStrEjerActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        DtEjerActual = objEjerActual.SelOnPrimaryKey(MStrEjerActual)

        If Not DtEjerActual Is Nothing AndAlso DtEjerActual.Rows.Count > 0 Then
            MIntDigitosAuxiliar = DtEjerActual.Rows(0)("DigitosAuxiliar")
        End If

        Dim dataMostrarElem As New DataMostrarElemFact(MDtContador, MGuidElementos, MBlnAgruparPor)
        dtQuery = ExpertisApp.ExecuteTask(Of DataMostrarElemFact, DataTable)(AddressOf MostrarElementosFacturas, dataMostrarElem)

        If Not dtQuery Is Nothing AndAlso dtQuery.Rows.Count > 0 Then
            Dim strIDActivoPredet As String
            Dim dtRow As DataRow
            ' A non-empty default asset parameter overwrites IDActivo on every loaded row; an
            ' empty one leaves the rows as returned.
            strIDActivoPredet = New Parametro().ActivoPredeterminado()
            If Length(strIDActivoPredet) > 0 Then
                For Each dtRow In dtQuery.Rows
                    dtRow("IDActivo") = strIDActivoPredet
                Next
            End If
        Else
            ' Even on an empty or missing result the grid is still bound below, so the user sees
            ' an empty grid and VerifyData later rejects it.
            ExpertisApp.GenerateMessage("Error en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        GridElementos.DataSource = dtQuery
        MDtElementos = dtQuery

    End Sub

    ''' <summary>
    ''' Checks rows in order and stops at the first failing check with its message, so the order of
    ''' the checks decides which problem is reported. The flag is reset first so a previous attempt
    ''' cannot leave it set.
    ''' </summary>
    Protected Overridable Function VerifyData() As Boolean

        Dim dtGridElementos As DataTable
        Dim dtRow As DataRow
        Dim strMensaje As String

        MBlnPasoAMat = False

        dtGridElementos = GridElementos.DataSource

        If Not dtGridElementos Is Nothing AndAlso dtGridElementos.Rows.Count > 0 Then

            ' A negative net book value marks a row built from a credit invoice, and such rows are
            ' refused outright.
            For Each dtRow In dtGridElementos.Rows

                'Comprobar si son de abono
                If Length(dtRow("ValorNetoContableElementoA")) > 0 AndAlso dtRow("ValorNetoContableElementoA") < 0 Then
                    ExpertisApp.GenerateMessage("No se pueden generar elementos amortizables a partir de facturas de abono.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If Length(dtRow("IDActivo")) = 0 Then
                    ExpertisApp.GenerateMessage("Falta de rellenar el activo en algunos de los elementos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If Length(dtRow("IDInmovilizado")) = 0 Then
                    ExpertisApp.GenerateMessage("Falta de seleccionar inmovilizado en algunos de los elementos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If Length(dtRow("IDEstado")) = 0 Then
                    ExpertisApp.GenerateMessage("Falta de seleccionar el estado en algunos de los elementos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If Length(dtRow("IDGrupoAmortizacion")) = 0 Then
                    ExpertisApp.GenerateMessage("Falta de seleccionar Grupo de Amortización en algunos de los elementos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                ' Empty residual values pass and zero passes; only a negative value in either
                ' column fails.
                If ((Length(dtRow("ValorResidualA")) > 0) AndAlso (dtRow("ValorResidualA") < 0)) OrElse ((Length(dtRow("ValorResidualB")) > 0) AndAlso (dtRow("ValorResidualB") < 0)) Then
                    ExpertisApp.GenerateMessage("Los valores residuales deben ser positivos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                'hay valor en la columna de cuentas contables
                If dtRow("IdCContableFactura").ToString.Trim.Length > 0 Then
                    ' The account is checked against the current fiscal year, the same check
                    ' GridElementos_UpdatingCell applies while editing.
                    Dim BR As New AltaPlanContable
                    If Not BR.ValidaCuentaContable(dtRow("IdCContableFactura"), MStrEjerActual, "", False, "") Then
                        ExpertisApp.GenerateMessage("La cuenta contable no existe. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                End If

                'si va a material debe de haber fecha baja
                If Length(dtRow("IDElementoOrigen")) > 0 Then
                    ' Rows with an origin element need both a retirement date and a retirement
                    ' year, and any one such row switches the whole table to the material insert
                    ' path.
                    If Length(dtRow("FechaBaja")) = 0 Then
                        ExpertisApp.GenerateMessage("La Fecha de baja es obligatoria. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    ElseIf Length(dtRow("IDEjercicioBaja")) = 0 Then
                        ExpertisApp.GenerateMessage("El Ejercicio de baja es obligatorio. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return False
                    End If
                    MBlnPasoAMat = True
                End If

            Next

        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado ningún elemento.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Assumes VerifyData has just passed. Each row gets its IDElemento from the counter named in
    ''' its IDContador column, one task call per row, before the whole table is inserted in a single
    ''' call.
    ''' </summary>
    Protected Overridable Sub SaveData()

        Dim dtGridElementos As DataTable
        Dim MDtCopy As DataTable
        Dim Rows() As DataRow
        Dim Row As DataRow
        Dim intI As Integer

        dtGridElementos = GridElementos.DataSource

        ' Select with no filter returns the table's rows as an array, which the loop then walks by
        ' index.
        Rows = dtGridElementos.Select
        For intI = 0 To Rows.Length - 1
            Row = Rows(intI)
            Row("IDElemento") = ExpertisApp.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, Row("IDContador"))
        Next

        If MBlnPasoAMat Then
            ' The warning offers only OK, so it informs the user but cannot stop the insert.
            ExpertisApp.GenerateMessage("Se van a crear elementos en sustitución de otros", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf InsertElementoMaterial, dtGridElementos)
        Else
            ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf InsertDtAutomatico, dtGridElementos)
            ' Only this path reassigns Elementos to the saved table.
            MDtElementos = dtGridElementos
        End If

    End Sub

    Protected Overridable Sub frmElementos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the data queries when the form is opened in the designer.
        If Not Me.DesignMode Then

            ' Inicializar
            Me.LoadForm()

        End If
    End Sub

    Protected Overridable Sub frmElementos_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The context is cleared on every business call, and only calls for the grid's entity
        ' receive the description checkbox state.
        e.Data.Context.Clear()
        Select Case e.EntityName
            Case GridElementos.EntityName
                e.Data.Context("CheckCargarDesc") = Me.ChkCargarDescripcion.Checked
        End Select
    End Sub

    Protected Overridable Sub GridElementos_AdvSearchSetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridElementos.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCContableFactura"
                ' Account searches are limited to accounts of the current fiscal year.
                e.Filter.Add("IdEjercicio", FilterOperator.Equal, MStrEjerActual)

            Case "IDElementoOrigen"
                ' Origin element searches offer only elements that are not retired.
                e.Filter.Add("Baja", FilterOperator.Equal, False)
        End Select
    End Sub

    Protected Overridable Sub GridElementos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridElementos.EditingCell
        ' The new-asset button is shown only while the IDInmovilizado cell is being edited.
        Me.BtnNuevoInmovilizado.Visible = IIf(e.Column.Key = "IDInmovilizado", True, False)

        With Me.GridElementos
            Select Case e.Column.Key
                Case "IDEjercicioBaja"
                    ' The retirement year can only be edited on rows with an origin element. With
                    ' the CortoPlazo setting it becomes a combo with an ellipsis button, otherwise
                    ' it is free text.
                    If Length(.Value("IDElementoOrigen")) > 0 Then

                        If Me.ConfiguracionCliente.ObtenerTextoPersonalizado("Inmovilizado.CalculoAmortizacion") = "CortoPlazo" Then
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                            e.Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
                        Else
                            e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                            e.Column.EditTypeResolved = Janus.Windows.GridEX.EditType.TextBox
                        End If
                    Else
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    End If

                Case "FechaBaja"
                    ' The retirement date follows the same rule and uses a calendar combo.
                    If Length(.Value("IDElementoOrigen")) > 0 Then
                        e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                    Else
                        e.Cancel = True
                    End If
            End Select
        End With

    End Sub

    Protected Overridable Sub GridElementos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridElementos.UpdatingCell
        Dim dataPuntoPorCero As DataPuntoPorCero

        ' The comparison is case-insensitive under Option Compare Text, so this key matches the
        ' IDCContableFactura column.
        If e.Column.Key = "IdCContableFactura" Then
            dataPuntoPorCero = New DataPuntoPorCero(e.Value, MIntDigitosAuxiliar)
            ' The typed code is rewritten by PuntoPorCero using the auxiliary digit count. If the
            ' result is not a valid account in the current year, the edit is cancelled.
            e.Value = ExpertisApp.ExecuteTask(Of DataPuntoPorCero, String)(AddressOf PuntoPorCero, dataPuntoPorCero)
            e.Cancel = Not (New AltaPlanContable().ValidaCuentaContable(e.Value, MStrEjerActual, "", False, ""))

        End If

    End Sub

    Protected Overridable Sub GridElementos_AdvSearchSelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GridElementos.AdvSearchSelectionChanged
        If e.Key = "IDGrupoAmortizacion" Then
            ' Picking an amortization group copies the IDTipoAmortiz of the first selected row
            ' into IDCodigoAmortizacionContable of the current grid row.
            Me.GridElementos.SetValue("IDCodigoAmortizacionContable", e.Selected.Rows(0)("IDTipoAmortiz"))
        End If
    End Sub

    Protected Overridable Sub BtnNuevoInmovilizado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNuevoInmovilizado.Click
        ' The Using block disposes the dialog, and the new ID is written to the current row only
        ' when the dialog returns OK.
        Using newInmovilizado As New frmNuevoInmovilizado()
            If newInmovilizado.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.GridElementos.SetValue("IDInmovilizado", newInmovilizado.IDInmovilizadoNuevo)
            End If
        End Using
    End Sub

    Protected Overridable Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' On a validation failure the form stays open for correction. DialogResult is set only
        ' after SaveData completes.
        If Me.VerifyData Then
            Me.SaveData()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Protected Overridable Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Closes without saving, and Elementos still holds the table loaded in LoadForm.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
