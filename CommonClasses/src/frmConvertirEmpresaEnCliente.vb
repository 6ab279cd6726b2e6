''' <summary>
''' Asks the data needed to turn a company (CRM Empresa) into a customer: its tax id (proposed from
''' the company), the counter that numbers the new customer (the customers' default one proposed),
''' the group customer it belongs to, and which ledger accounts to create for it (customer, bills,
''' bills under collection management). AbrirForm returns them as a Business.CRM.Empresa
''' .infoConvertirEmpresaEnCliente for Empresa.ConvertirEmpresaEnCliente, or Nothing when the user
''' cancels.
''' </summary>
Public Class frmConvertirEmpresaEnCliente

    Private Const cnInfoConvertir As String = "Cyrinex.Expertis.Business.CRM.Empresa+infoConvertirEmpresaEnCliente"
    Private Const cnEntidadCliente As String = "Cliente"

    Private mTipoDocIdent As enumTipoDocIdent

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the dialog for a company with the given kind of tax document and tax id. A NIF (also
    ''' an intra-community one) must be given to accept.
    ''' </summary>
    Public Function AbrirForm(ByVal TipoDocIdent As enumTipoDocIdent, ByVal Cif As String) As Object
        mTipoDocIdent = TipoDocIdent
        Me.lblTipoDocIdent.Text = IIf([Enum].IsDefined(GetType(enumTipoDocIdent), TipoDocIdent), TipoDocIdent.ToString(), String.Empty)
        Me.txtCif.Text = Cif & String.Empty
        Dim dcContador As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, cnEntidadCliente)
        If Not dcContador Is Nothing AndAlso [Global].Length(dcContador.CounterID) > 0 Then Me.advIDContador.Value = dcContador.CounterID

        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing

        Dim info As Object = TiposNegocio.CrearInstancia(cnInfoConvertir)
        info.Cif = Me.txtCif.Text.Trim
        If [Global].Length(Me.advIDContador.Value) > 0 Then info.IDContador = CStr(Me.advIDContador.Value)
        If [Global].Length(Me.advIDGrupoCliente.Value) > 0 Then info.IDGrupoCliente = CStr(Me.advIDGrupoCliente.Value)
        info.blnCrearCCCliente = Me.chkCCCliente.Checked
        info.blnCrearCCEfectosCliente = Me.chkCCEfectosCliente.Checked
        info.blnCrearCCEGestionCobros = Me.chkCCEGestionCobros.Checked
        Return info
    End Function

    ''' <summary>Only the counters of customers are offered.</summary>
    Private Sub advIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, cnEntidadCliente))
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If (mTipoDocIdent = enumTipoDocIdent.NIF OrElse mTipoDocIdent = enumTipoDocIdent.NIFOperadorIntra) AndAlso Me.txtCif.Text.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el CIF del Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtCif.Focus()
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
