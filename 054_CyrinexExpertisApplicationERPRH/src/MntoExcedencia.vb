' Edits a leave record that belongs to an operator and shows, read-only, the contract it belongs
' to. The contract comes from a secondary data provider filtered by IDOperario. Load registers
' that provider and reads the opening parameters. Each navigation binds the contract controls once
' and selects the matching contract row. Validating the real end date may set a rejoin flag;
' UpdateData reads it after saving to run the rejoin task, then clears it and requeries. With
' Option Compare Text, string comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoExcedencia
    'Datos Contrato
    Private ndContratos As ProviderNeededData
    ''' <summary>
    ''' Set only by cbxFechaFinReal_Validating, when the user answers Yes and no other active
    ''' contract blocks it. UpdateData reads it and always resets it to False.
    ''' </summary>
    Private mblbReincorporacionEmpresa As Boolean
    ''' <summary>
    ''' Keeps the contract bindings from being added twice. Binding the same control property a
    ''' second time would make DataBindings.Add throw.
    ''' </summary>
    Private MakeBinding As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " DATOS DEL CONTRATO AL QUE PERTENECE LA EXCEDENCIA"

    ''' <summary>
    ''' Runs on every navigation, but binds only after the provider has loaded at least one contract
    ''' row.
    ''' </summary>
    Private Sub BindingDatosContrato()
        If MakeBinding = False AndAlso Not ndContratos.Data Is Nothing _
           AndAlso ndContratos.Data.Rows.Count > 0 Then
            AddBinding(AdvIDEmpresaContrato, "Text", "IDEmpresa")
            AddBinding(ulDescEmpresaContrato, "Text", "DescEmpresa")
            AddBinding(AdvIDContratoSS, "Text", "IDContratoSS")
            AddBinding(ulDescContratoSS, "Text", "DescContratoSS")
            AddBinding(AdvIDCategoria, "Text", "IDCategoria")
            AddBinding(ulDescCategoria, "Text", "DescCategoria")
            AddBinding(advIDEstado, "Text", "IDEstado")
            AddBinding(ulDescEstado, "Text", "DescEstado")

            AddBinding(cbxFechaInicioContrato, "BindableValue", "FechaInicioContrato")
            AddBinding(cbxFechaFinContrato, "BindableValue", "FechaFinContrato")
            AddBinding(cbxFechaBajaContrato, "BindableValue", "FechaBajaContrato")
            AddBinding(cbxFechaIngreso, "BindableValue", "FechaIngreso")

            AddBinding(cbxIDTipoBaja, "Value", "IDTipoBaja")
            AddBinding(cbxCausaBaja, "Value", "IDCausaBaja")

            MakeBinding = True
        End If
    End Sub

    ''' <summary>
    ''' Binds to the provider itself, so each bound control shows whatever row GetDatosContrato last
    ''' assigned to ndContratos.Row.
    ''' </summary>
    Private Sub AddBinding(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True
        control.DataBindings.Add(propertyName, ndContratos, dataMember)
    End Sub

    Private Sub MntoExcedencia_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not Me.DesignMode Then
            ' If the form was opened with parameters while the state is still zero, the state is
            ' switched to Detached.
            If (Not IsNothing(Me.Params)) And (Me.RecordsState = 0) Then
                Me.RecordsState = RecordsState.Detached
            End If

            If Me.RecordsState = RecordsState.RequeryNeeded Then
                Me.Requery.InvokeOnClick()
            End If
        End If
    End Sub

    Private Sub MntoExcedencia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            ' LoadNeededData must run first. Navigated, GetDatosContrato and BusinessCalling all
            ' dereference ndContratos and would fail while it is Nothing.
            LoadNeededData()
            LoadParams()
        End If
    End Sub

    Private Sub LoadNeededData()
        ' Contratos
        ndContratos = New ProviderNeededData
        ' The same field serves as primary and secondary key, so the contract rows are filtered to
        ' the operator of the current record.
        Dim arrDataFields() As String = New String() {"IDOperario"}
        With ndContratos
            .Name = "Contratos"
            .EntityName = "RHOperarioContrato"
            .PrimaryDataFields = arrDataFields
            .SecondaryDataFields = arrDataFields
            .RelationMode = Engine.RelationMode.Filter
            .ViewName = "vfrmRHContratacion"
            .UpdateOrder = -1
        End With
        Me.AddDataItem(ndContratos)
    End Sub

    Private Sub LoadParams()
        Dim hshParams As Hashtable = CType(Me.Params, Hashtable)

        If Not IsNothing(hshParams) Then
            ' Nz turns a missing value into Nothing, so only a value that evaluates as True opens
            ' the form in add mode.
            If hshParams.ContainsKey("ADDExcedencia") AndAlso [Global].Nz(hshParams.Item("ADDExcedencia"), Nothing) Then
                ' ADD
                Me.AddNew()
                ' The operator is written to both the search control and the row, so the new
                ' record and the screen agree before any navigation.
                advIdOperario.Text = hshParams.Item("IDOperario")
                Me.CurrentRow("IDOperario") = hshParams.Item("IDOperario")
                Me.CurrentRow("Vigente") = True

                Me.CurrentRow("DescDiscapacidad") = hshParams.Item("DescDiscapacidad")

                Me.RecordsState = RecordsState.Edition
            End If
        End If
    End Sub

    Private Sub MntoExcedencia_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        BindingDatosContrato()
        GetDatosContrato()

        ' Once the leave has a real end date, the Vigente check can no longer be edited by hand.
        If [Global].Length(cbxFechaFinReal.Value) > 0 Then
            chkVigente.Enabled = False
        Else
            chkVigente.Enabled = True
        End If
    End Sub

    Private Sub GetDatosContrato()
        Dim dv As DataView

        ' Clearing the row first means that if no contract matches, the bound controls go blank
        ' instead of keeping the previous contract.
        ndContratos.Row = Nothing
        If Not CurrentRow Is Nothing Then
            If [Global].Length(CurrentRow("IdOpContrato")) > 0 Then
                ' The filter runs on a copy, so the provider's own data is not filtered. The row
                ' assigned below therefore belongs to the copied table.
                dv = New DataView(ndContratos.Data.Copy)
                ' For example, if IdOpContrato is 57, only the contract with 57 remains, and the
                ' first match becomes the displayed row.
                dv.RowFilter = New NumberFilterItem("IdOpContrato", CurrentRow("IdOpContrato")).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    ndContratos.Row = dv(0).Row
                End If
            End If
        End If
    End Sub
#End Region

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)
        Dim blbRecuperarContrato As Boolean
        Dim mstrMensaje As String = String.Empty

        ' A record being deleted skips both the substitute message and the rejoin task.
        blbRecuperarContrato = CurrentRow.RowState = DataRowState.Deleted
        If blbRecuperarContrato = False AndAlso mblbReincorporacionEmpresa AndAlso [Global].Length(cbxFechaFinReal.Value) > 0 AndAlso _
            [Global].Length(advIDOperarioSustituto.Text) > 0 Then

            ' The message is built from the current control values before the base save runs. It
            ' is shown only after the rejoin task succeeds.
            mstrMensaje = GeneraMensajeOperariosSustitutos()
        End If

        MyBase.UpdateData(EndCurrentEdit)

        If blbRecuperarContrato = False Then
            If [Global].Length(cbxFechaFinReal.Value) > 0 Then
                Dim oBE As RHOperarioContrato = New RHOperarioContrato

                If mblbReincorporacionEmpresa Then
                    ' The task receives the contract id, the real end date as the rejoin date, the
                    ' operator and the substitute typed on the form.
                    Dim oParams As New RHOperarioContrato.dataReincorporarOperario(CType(CurrentRow("IDOpContrato"), Integer), CDate(cbxFechaFinReal.Value), CType(CurrentRow("IDOperario"), String), advIDOperarioSustituto.Text)
                    ExpertisApp.ExecuteTask(Of RHOperarioContrato.dataReincorporarOperario)(AddressOf RHOperarioContrato.Reincorporar, oParams)

                    If [Global].Length(mstrMensaje) > 0 Then
                        ExpertisApp.GenerateMessage(mstrMensaje, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

            End If
        End If

        ' Runs whether or not the rejoin happened, so a later save does not repeat it, and the
        ' requery reloads the changed contracts.
        mblbReincorporacionEmpresa = False
        Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Builds the notice of which substitute contracts must be terminated. It returns an empty
    ''' string when the view finds nothing for this operator.
    ''' </summary>
    Private Function GeneraMensajeOperariosSustitutos() As String
        Dim oFltr As New Engine.Filter
        oFltr.Add(New StringFilterItem("IDOperario", Me.advIdOperario.Text))
        Dim dtOperariosSust As DataTable = New DataEngine().Filter("vRHGetOperariosSustitutosDelSustitutoExcedencia", oFltr)
        Dim mstrMensaje As String
        Dim strDescOper As String
        Dim strDescSust As String
        Dim strOperariosSustitutos As String
        Dim dtSustitutos As DataTable
        Dim arrOperariosSust() As String
        Dim strOperSust As String

        If Not dtOperariosSust Is Nothing AndAlso dtOperariosSust.Rows.Count > 0 Then
            strDescOper = Me.advIdOperario.Text & " - " & CType(Me.ulDescOperario, System.Windows.Forms.Label).Text
            strDescSust = Me.advIDOperarioSustituto.Text & " - " & CType(Me.ulDescOperarioSustituto, System.Windows.Forms.Label).Text
            strOperariosSustitutos = String.Empty
            mstrMensaje = "Al cerrar la Excedencia del Operario '" & strDescOper & " ' se deberán dar de baja "

            ' The column holds a comma-separated list of IDs. For example, "A,B" gives two IDs,
            ' each looked up in a single query for its description.
            If [Global].Length(dtOperariosSust.Rows(0)("SustitutosDelSustituto")) > 0 Then
                arrOperariosSust = Split(dtOperariosSust.Rows(0)("SustitutosDelSustituto"), ",")
                dtSustitutos = New RHOperario().Filter(New InListFilterItem("IDOperario", arrOperariosSust, FilterType.String))

                If Not dtSustitutos Is Nothing AndAlso dtSustitutos.Rows.Count > 0 Then

                    ' The list starts with the direct substitute. Each ID then goes on its own
                    ' line, indented by twenty spaces.
                    strOperariosSustitutos = Space(20) & strDescSust

                    For Each strOperSust In arrOperariosSust
                        strOperariosSustitutos = strOperariosSustitutos & ControlChars.CrLf & Space(20)
                        dtSustitutos.DefaultView.RowFilter = New StringFilterItem("IDOperario", strOperSust).Compose(New AdoFilterComposer)
                        strOperariosSustitutos = strOperariosSustitutos & strOperSust & " - " & dtSustitutos.DefaultView.Item(0)("DescOperario")
                    Next
                End If

                mstrMensaje = mstrMensaje & " los Contratos de los Operarios sustitutos siguientes: " & ControlChars.CrLf & strOperariosSustitutos
            Else
                ' Without nested substitutes, only the direct substitute's contract is named.
                mstrMensaje = mstrMensaje & " el Contrato del Operario sustituto ' " & strDescSust & "'."
            End If

            Return mstrMensaje
        Else
            Return String.Empty
        End If
    End Function

    Private Sub cbxFechaFinReal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaFinReal.Validating
        Dim dv As DataView
        Dim strEstado As Integer

        ' Once the rejoin has been accepted, later validations leave the flag and the Vigente
        ' check untouched until UpdateData resets them.
        If Not mblbReincorporacionEmpresa Then
            mblbReincorporacionEmpresa = False

            ' The date is compared with the row's original version. New rows have no original, so
            ' Nothing is used and any entered date counts as a change.
            If [Global].Length(cbxFechaFinReal.Value) > 0 AndAlso [Global].Nz(If(CurrentRow.HasVersion(DataRowVersion.Original), CurrentRow("FechaFinReal", DataRowVersion.Original), Nothing), Nothing) <> cbxFechaFinReal.Value Then
                If ExpertisApp.GenerateMessage("¿Desea reincorporarse a la empresa en la que tuvo la excedencia?", _
                                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    dv = New DataView(ndContratos.Data.Copy)
                    dv.RowFilter = New BooleanFilterItem("Activo", True).Compose(New AdoFilterComposer)

                    ' Only an active contract other than the one this record belongs to is
                    ' checked.
                    If dv.Count > 0 AndAlso CurrentRow("IDOPContrato") <> dv(0)("IDOPContrato") Then
                        strEstado = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf RHEstadoContrato.EstadoDelEstado, CType(dv(0)("IDEstado"), String))
                        ' If the state lookup returns 1, the date is restored to its original
                        ' value and validation is cancelled, so the flag stays unset.
                        If strEstado = 1 Then
                            ExpertisApp.GenerateMessage("El Operario tiene otro contrato activo. Si desea reincorporarse a esta empresa, primero deberá dar de baja el otro contrato.", _
                                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Cancel = True
                            cbxFechaFinReal.Value = If(CurrentRow.HasVersion(DataRowVersion.Original), CurrentRow("FechaFinReal", DataRowVersion.Original), Nothing)
                        End If
                    End If

                    If Not e.Cancel Then
                        mblbReincorporacionEmpresa = True
                    End If
                End If
            End If

            ' Vigente is checked and editable only while there is no real end date.
            chkVigente.Checked = [Global].Length(cbxFechaFinReal.Value) = 0
            chkVigente.Enabled = chkVigente.Checked
        End If
    End Sub

    Private Sub advIDOperarioSustituto_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDOperarioSustituto.SetPredefinedFilter
        ' When a company is set, the substitute search is limited to operators of that company.
        If [Global].Length(Me.advIDEmpresa.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IdEmpresa", Me.advIDEmpresa.Value))
        End If
    End Sub

    Private Sub MntoExcedencia_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Passes the Excedencia value of the displayed contract to business calls, but only when a
        ' contract row is selected.
        If Not ndContratos.Data Is Nothing AndAlso ndContratos.Data.Rows.Count > 0 AndAlso Not ndContratos.Row Is Nothing Then
            e.Data.Context("Excedencia") = ndContratos.Row("Excedencia")
        End If
    End Sub

End Class
