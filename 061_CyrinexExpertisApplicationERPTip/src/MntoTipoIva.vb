' Maintains VAT types in a grid and links each type to sales and purchase ledger accounts when
' accounting is enabled. On load, LoadParams reads the accounting flag, LoadERPData uses it to
' fetch the default fiscal year and its auxiliary-digit count, and SettingGrid shows or hides the
' account columns by the same flag. The fiscal year and digit count are shared by the account cell
' handlers, the account search filter, record validation and the context sent to the business
' layer. Editing a rate on an existing row offers to open the rate-history dialog seeded with the
' rates before the edit.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoTipoIva
    Inherits GridMnto

    ''' <summary>
    ''' Set only by LoadParams. When False, the fiscal year is never loaded, the account columns are
    ''' hidden and record validation is skipped.
    ''' </summary>
    Protected mContabilidad As Boolean
    ''' <summary>
    ''' Filled only when accounting is on, otherwise it stays Nothing. It scopes account validation,
    ''' account search and the business context.
    ''' </summary>
    Protected mstrEjercicioActual As String
    ''' <summary>
    ''' Stays 0 unless the fiscal-year lookup returns a row.
    ''' </summary>
    Protected mDigitosAuxiliares As Integer

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Inicialización del Formulario y los datos"
    ''' <summary>
    ''' The call order matters: LoadParams must run first, because LoadERPData and SettingGrid both
    ''' read mContabilidad. Everything is skipped in the designer.
    ''' </summary>
    Protected Overridable Sub MntoTipoIva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then

            LoadParams()

            LoadERPData()

            SettingGrid()

            LoadGridActions()

            'Esto de momento lo mantengo (algunas tareas y mantenimientos se utilizan para procesar, etc)
            UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False

        End If

    End Sub

    Protected Overridable Sub LoadParams()
        Dim oParamContabilidad As ParametroContabilidad
        oParamContabilidad = New ParametroContabilidad

        mContabilidad = oParamContabilidad.Contabilidad
    End Sub

    Protected Overridable Sub LoadERPData()
        If mContabilidad Then
            ' Passes Nothing as the Date argument to obtain the default fiscal-year id.
            mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Nothing)

            Dim dtEjercicio As DataTable = New EjercicioContable().SelOnPrimaryKey(mstrEjercicioActual)
            If Not dtEjercicio Is Nothing AndAlso dtEjercicio.Rows.Count > 0 Then
                mDigitosAuxiliares = CInt(dtEjercicio.Rows(0)("DigitosAuxiliar"))
            End If
        End If

        'Cargamos los elementos de los combos desplegables
        Grid.Columns("Tipo").DropDown.SetDataBinding(EnumData.EnumView("enumTipoIVA"), Nothing)
        ' Both dropdowns are bound to enum views in the same way as the Tipo column.
        Grid.Columns("CodigoFacturae").DropDown.SetDataBinding(EnumData.EnumView("enumCodFacturaeIVA"), Nothing)
        Grid.Columns("TaxCode").DropDown.SetDataBinding(EnumData.EnumView("enumTaxCode"), Nothing)

        Try
            ' Takes the rows of tbSIIListaCodigosLinea whose IDLista is "L9" as the
            ' exemption-cause list. If this throws, the column stays unbound and loading carries
            ' on.
            Dim oDR As DataTable = New DataEngine().Filter("tbSIIListaCodigosLinea", New StringFilterItem("IDLista", "L9"), Nothing, Nothing, False, False)
            Grid.Columns("CausaExencion").DropDown.SetDataBinding(oDR, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    Protected Overridable Sub SettingGrid()
        With Grid
            .Columns("CCSoportado").Visible = mContabilidad
            .Columns("CCRepercutido").Visible = mContabilidad
        End With
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Adds a grid action that runs AbrirHistoricoTiposIVA on the current row.
        Grid.Actions.Add("Abrir Histórico Tipos de IVA", New ActionProcedure(AddressOf AbrirHistoricoTiposIVA), ExpertisApp.GetIcon("note_pinned.ico", Nothing))
    End Sub
#End Region

#Region "Comportamiento del Mantenimiento"
    Protected Overridable Sub AbrirHistoricoTiposIVA()
        Dim f As New FrmHistoricoTiposIVA
        ' The history dialog is keyed by the current row's id and description.
        f.IDTipoIVA = CStr(Grid.GetValue("IDTipoIVA"))
        f.DescTipoIVA = CStr(Grid.GetValue("DescTipoIVA"))
        f.ShowDialog()
        f.Dispose()
        ' Reloads the grid after the modal dialog closes, so history changes made there are shown.
        Requery.InvokeOnClick()
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' Under Option Compare Text this case match ignores letter case, so "IDTipoIva"
            ' matches the "IDTipoIVA" column.
            Case "IDTipoIva"
                'No se permite la edición de la clave en los registros existentes
                e.Cancel = Not (Grid.Row = -1)
        End Select

    End Sub

    Protected Overridable Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim oFrmHistorico As FrmHistoricoTiposIVA

        Select Case e.Column.Key
            Case "CCRepercutido", "CCSoportado"
                ' Only non-empty entries are passed to PuntoPorCero, together with the digit count
                ' and fiscal year. Its result replaces the typed value.
                If Length(e.Value) > 0 Then
                    e.Value = CommonMembers.PuntoPorCero(CStr(e.Value), mDigitosAuxiliares, mstrEjercicioActual)
                End If
            ' Case-insensitive matching also lets "IvaRE" here match the "IVARE" key checked
            ' below.
            Case "Factor", "IvaRE", "IvaIntrastat", "IvaSinRepercutir"
                ' Row -1 is the new-record row, which has no history yet, so the prompt is shown
                ' only for existing rows.
                If Not (Grid.Row = -1) Then
                    Select Case ExpertisApp.GenerateMessage("Deberá dar de alta un registro nuevo en el histórico de Tipos de IVA si desea que los cálculos en facturas sea con los factores que tenían en las fechas.|¿Desea dar de alta un nuevo registro?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf)
                        Case Windows.Forms.DialogResult.Yes
                            oFrmHistorico = New FrmHistoricoTiposIVA
                            oFrmHistorico.IDTipoIVA = CStr(Grid.GetValue("IDTipoIVA"))
                            oFrmHistorico.DescTipoIVA = CStr(Grid.GetValue("DescTipoIVA"))

                            Select Case e.Column.Key
                                Case "Factor"
                                    ' The edited rate is sent as its value before the edit, and
                                    ' the others as current values. For example, changing Factor
                                    ' from 21 to 23 seeds the dialog with Factor 21 plus the
                                    ' current IVARE, IVAIntrastat and IVASinRepercutir. The cell
                                    ' edit itself is never cancelled, whatever the user answers.
                                    oFrmHistorico.Factor = CDbl(e.InitialValue)
                                    oFrmHistorico.IVARE = CDbl(Grid.GetValue("IVARE"))
                                    oFrmHistorico.IVAIntrastat = CDbl(Grid.GetValue("IVAIntrastat"))
                                    oFrmHistorico.IVASinRepercutir = CDbl(Grid.GetValue("IVASinRepercutir"))
                                Case "IVARE"
                                    oFrmHistorico.Factor = CDbl(Grid.GetValue("Factor"))
                                    oFrmHistorico.IVARE = CDbl(e.InitialValue)
                                    oFrmHistorico.IVAIntrastat = CDbl(Grid.GetValue("IVAIntrastat"))
                                    oFrmHistorico.IVASinRepercutir = CDbl(Grid.GetValue("IVASinRepercutir"))
                                Case "IVAIntrastat"
                                    oFrmHistorico.Factor = CDbl(Grid.GetValue("Factor"))
                                    oFrmHistorico.IVARE = CDbl(Grid.GetValue("IVARE"))
                                    oFrmHistorico.IVAIntrastat = CDbl(e.InitialValue)
                                    oFrmHistorico.IVASinRepercutir = CDbl(Grid.GetValue("IVASinRepercutir"))
                                Case "IVASinRepercutir"
                                    oFrmHistorico.Factor = CDbl(Grid.GetValue("Factor"))
                                    oFrmHistorico.IVARE = CDbl(Grid.GetValue("IVARE"))
                                    oFrmHistorico.IVAIntrastat = CDbl(Grid.GetValue("IVAIntrastat"))
                                    oFrmHistorico.IVASinRepercutir = CDbl(e.InitialValue)
                            End Select

                            oFrmHistorico.ShowDialog()
                            oFrmHistorico.Dispose()
                    End Select
                End If
        End Select
    End Sub

    Protected Overridable Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "CCRepercutido", "CCSoportado"
                ' Account searches on these columns list only accounts of the current fiscal year.
                e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
        End Select
    End Sub

    Protected Overridable Sub Grid_AdvSearchNotInList(ByVal sender As Object, ByVal e As UI.AdvSearchNotInListEventArgs) Handles Grid.AdvSearchNotInList
        Select Case e.Key
            Case "CCRepercutido", "CCSoportado"
                e.Handled = True
                If Length(e.Value) > 0 Then
                    ' Marking the event handled stops the default not-in-list handling. A typed
                    ' account is rejected only if it fails validation for the current year. Empty
                    ' values are accepted.
                    e.Cancel = Not New AltaPlanContable().ValidaCuentaContable(CStr(e.Value), mstrEjercicioActual, "", False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Handles both adding and updating. Validation applies only when accounting is on, and empty
    ''' account cells are not checked.
    ''' </summary>
    Protected Overridable Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord, Grid.UpdatingRecord
        If Not mContabilidad Then
            Exit Sub
        End If

        'Validamos las cuentas
        Dim oAlta As New AltaPlanContable

        'Validar cuenta de Compras
        If Length(Grid.Value("CCSoportado")) > 0 Then
            e.Cancel = Not oAlta.ValidaCuentaContable(CStr(Grid.Value("CCSoportado")), mstrEjercicioActual, "", False)
        End If

        'Validar cuenta de Ventas
        If Length(Grid.Value("CCRepercutido")) > 0 Then
            ' ORing with the earlier result keeps a failed purchase-account check from being
            ' overwritten. For example, an invalid CCSoportado with a valid CCRepercutido gives
            ' True Or False, so the save is still cancelled.
            e.Cancel = e.Cancel Or Not oAlta.ValidaCuentaContable(CStr(Grid.Value("CCRepercutido")), mstrEjercicioActual, "", False)
        End If
    End Sub

    Protected Overridable Sub MntoTipoIva_BusinessCalling(ByVal sender As Object, ByVal e As UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' The context is cleared on every business call, so IDEjercicio is sent only for this
        ' form's own entity and only when accounting is on.
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case Me.EntityName
                If mContabilidad Then
                    e.Data.Context("IDEjercicio") = mstrEjercicioActual
                End If
        End Select

    End Sub

#End Region

End Class
