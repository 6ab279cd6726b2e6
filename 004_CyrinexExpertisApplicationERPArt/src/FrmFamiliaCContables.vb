''' <summary>
''' The ledger accounts of a family (MntoTipoArticulos, column "CContables" of a family): purchases,
''' sales, exports, imports, stocks and the group accounts, kept on the family (tbMaestroFamilia) and
''' saved through its business object when the dialog is accepted.
''' </summary>
Public Class FrmFamiliaCContables

    Private mFamilia As DataTable

    Private ReadOnly Property Campos() As Dictionary(Of String, System.Windows.Forms.TextBox)
        Get
            Dim d As New Dictionary(Of String, System.Windows.Forms.TextBox)
            d.Add("CCCompra", Me.txtCCCompra)
            d.Add("CCVenta", Me.txtCCVenta)
            d.Add("CCExport", Me.txtCCExport)
            d.Add("CCImport", Me.txtCCImport)
            d.Add("CCStocks", Me.txtCCStocks)
            d.Add("CCCompraGRUPO", Me.txtCCCompraGRUPO)
            d.Add("CCVentaGRUPO", Me.txtCCVentaGRUPO)
            d.Add("CCImportGRUPO", Me.txtCCImportGRUPO)
            Return d
        End Get
    End Property

    ''' <summary>Shows the accounts of the family of the type and waits until the dialog closes.</summary>
    Public Sub AbrirCContables(ByVal strIDFamilia As String, ByVal strDescFamilia As String, ByVal strIDTipo As String)
        Me.lblFamilia.Text = strIDFamilia & " - " & strDescFamilia
        mFamilia = New Cyrinex.Expertis.Business.Negocio.Familia().SelOnPrimaryKey(strIDTipo, strIDFamilia)
        If mFamilia.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("La Familia | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, strIDFamilia)
            Exit Sub
        End If
        For Each campo As KeyValuePair(Of String, System.Windows.Forms.TextBox) In Campos
            campo.Value.Text = mFamilia.Rows(0)(campo.Key) & String.Empty
        Next
        Me.ShowDialog()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        Dim fila As DataRow = mFamilia.Rows(0)
        For Each campo As KeyValuePair(Of String, System.Windows.Forms.TextBox) In Campos
            If (fila(campo.Key) & String.Empty) <> campo.Value.Text Then
                fila(campo.Key) = IIf(campo.Value.Text.Length = 0, DBNull.Value, campo.Value.Text)
            End If
        Next
        If Not mFamilia.GetChanges Is Nothing Then
            Call New Cyrinex.Expertis.Business.Negocio.Familia().Update(mFamilia)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
