' Lets the user pick a product key and returns it to the calling form, using the same
' Accept/Cancel pattern. OK is set only when the search box holds a non-empty value, which is then
' copied into ClaveProducto. The search box is limited to a single code list, whose identifier is
' fetched through a task each time the predefined filter is requested.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine

Public Class frmSeleccionarClaveProducto
    Inherits FormBase

#Region "Propiedades"

    'Clave Producto
    Protected mClaveProducto As String

#End Region

#Region "Property Privadas"
    Public Property ClaveProducto() As String
        Get
            Return mClaveProducto
        End Get
        Set(ByVal Value As String)
            mClaveProducto = Value
        End Set
    End Property
#End Region

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' An empty value only shows a message, leaving the dialog open and ClaveProducto
        ' unchanged.
        If [Global].Length(AdvClaveProducto.Value) > 0 Then
            mClaveProducto = CStr(AdvClaveProducto.Value)
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe indicar una Clave de Producto.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Protected Overridable Sub AdvClaveProducto_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvClaveProducto.SetPredefinedFilter
        ' Runs GetIdLista through ExecuteTask with ListaCodigosLinea as its argument, and the
        ' returned identifier becomes the IDLista filter below.
        Dim IDLista As String = ExpertisApp.ExecuteTask(Of SilicieListaCodigos, String)(AddressOf BdgSilicieListaCodigos.GetIdLista, SilicieListaCodigos.ListaCodigosLinea)
        e.Filter.Add(New StringFilterItem("IDLista", IDLista))
    End Sub

End Class
