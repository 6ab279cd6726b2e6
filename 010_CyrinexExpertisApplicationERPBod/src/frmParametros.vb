''' <summary>
''' The SILICIE parameters (tbParametro rows of group SILICIE: agency, records per send, log folder,
''' certificate, test mode, default model, ...), shown and edited in one list. The screens that open it
''' refresh their test-mode banner when the test mode changed.
''' </summary>
Public Class frmParametros

    Public Const cnGrupoParametros As String = "SILICIE"
    Public Const cnModoPruebas As String = "SIL_MODPRU"

    Private mParametros As DataTable
    Private mCambioEnModoPruebas As Boolean

    ''' <summary>Whether the last accepted edit changed the test mode (SIL_MODPRU).</summary>
    Public ReadOnly Property CambioEnModoPruebas() As Boolean
        Get
            Return mCambioEnModoPruebas
        End Get
    End Property

    Public ReadOnly Property Parametros() As DataTable
        Get
            Return mParametros
        End Get
    End Property

    Public Overridable Function AbrirFormulario() As DialogResult
        CargarParametros()
        Return ShowDialog()
    End Function

    Protected Overridable Sub CargarParametros()
        mCambioEnModoPruebas = False
        mParametros = New BdgSilicieParametro().Filter(New StringFilterItem("IDGrupo", cnGrupoParametros), "IDParametro", "IDParametro, DescParametro, Valor, IDGrupo")
        grdParametros.DataSource = mParametros
        If grdParametros.Columns.Contains("IDParametro") Then grdParametros.Columns("IDParametro").ReadOnly = True
        If grdParametros.Columns.Contains("DescParametro") Then grdParametros.Columns("DescParametro").ReadOnly = True
        If grdParametros.Columns.Contains("IDGrupo") Then grdParametros.Columns("IDGrupo").Visible = False
    End Sub

    ''' <summary>Saves the edited values through the parameters' business object and closes with OK.</summary>
    Public Overridable Sub Aceptar()
        grdParametros.EndEdit()
        Dim cambios As DataTable = mParametros.GetChanges()
        If cambios IsNot Nothing Then
            mCambioEnModoPruebas = (From r As DataRow In cambios.Rows Where CStr(r("IDParametro")) = cnModoPruebas _
                                    AndAlso Not Object.Equals(r("Valor", DataRowVersion.Original), r("Valor", DataRowVersion.Current))).Any
            Dim bo As New BdgSilicieParametro
            bo.Update(cambios)
            mParametros.AcceptChanges()
        End If
        DialogResult = DialogResult.OK
    End Sub

    Protected Overridable Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Aceptar()
    End Sub

    Protected Overridable Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class
