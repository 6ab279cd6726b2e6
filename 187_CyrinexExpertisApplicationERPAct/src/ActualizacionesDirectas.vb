' Validates identity documents in bulk for the records selected in a list, for customers,
' suppliers, sales invoices and purchase invoices, with one action class for each. Each Execute
' gathers the distinct keys of the selected rows and wraps them, with a source table or query and
' a key field name, in a DataValidacionDocumentoIdentificativoMasivo. It then runs
' ValidacionDocumentoIdentificativoMasivo through ExpertisApp.ExecuteTask and shows the returned
' LogProcess in frmMostrarLog. Last, it reloads the calling query form through
' General.ActionRefreshCIForm. The customer and supplier actions can also export the rows that
' failed to Excel before the log is shown. An empty selection or a Nothing log ends the action
' without any of these steps.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.ActualizacionesDirectas

Public Class DocumentoIdentificativoCliente
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute

        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then

            ' Distinct removes keys repeated across the selected rows, so rows with IDs A, B, A
            ' validate only A and B. The selection must contain an IDCliente column, or the row
            ' indexer throws.
            Dim lstIDs As List(Of Object) = (From rw As DataRow In record.AsEnumerable Select rw("IDCliente")).Distinct.ToList()
            Dim dtValidacionDoc As New DataValidacionDocumentoIdentificativoMasivo("tbMaestroCliente", "IDCliente", lstIDs.ToArray, FilterType.String)

            ' The validation runs as a task and returns its log. A Nothing log skips the export,
            ' the log window and the refresh.
            Dim log As LogProcess = ExpertisApp.ExecuteTask(Of DataValidacionDocumentoIdentificativoMasivo, LogProcess)(AddressOf ValidacionDocumentoIdentificativoMasivo, dtValidacionDoc)

            If Not log Is Nothing Then

                If (Not log.Errors Is Nothing) AndAlso (log.Errors.Length > 0) Then

                    If ExpertisApp.GenerateMessage("Existen errores de documentos. ¿Desea exportarlos a un fichero excel?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        ' OR union with one equality per error, so the query returns every
                        ' customer named by any error. Each error's Elements value is used as the
                        ' IDCliente to match.
                        Dim flt As New Filter(FilterUnionOperator.Or)
                        For Each err As ClassErrors In log.Errors
                            flt.Add("IDCliente", FilterOperator.Equal, err.Elements)
                        Next
                        ' Only these four columns of the failing customers go to the Excel export.
                        Dim dtError As DataTable = New DataEngine().Filter("tbMaestroCliente", flt, "IDCliente, DescCliente, RazonSocial, CifCliente")
                        Util.DataTableToExcel(dtError)

                    End If

                End If

                ' The log is shown whether or not there were errors, and only after the export
                ' prompt has been answered.
                Dim frm As New frmMostrarLog()
                frm.Abrir(log.Errors, log.CreatedElements, "")

                General.ActionRefreshCIForm(programID)

            End If

        End If

    End Sub

End Class

''' <summary>
''' Same flow as the customer action, but run against the supplier master table and its IDProveedor
''' key.
''' </summary>
Public Class DocumentoIdentificativoProveedor
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute

        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then

            Dim lstIDs As List(Of Object) = (From rw As DataRow In record.AsEnumerable Select rw("IDProveedor")).Distinct.ToList()
            Dim dtValidacionDoc As New DataValidacionDocumentoIdentificativoMasivo("tbMaestroProveedor", "IDProveedor", lstIDs.ToArray, FilterType.String)

            Dim log As LogProcess = ExpertisApp.ExecuteTask(Of DataValidacionDocumentoIdentificativoMasivo, LogProcess)(AddressOf ValidacionDocumentoIdentificativoMasivo, dtValidacionDoc)

            If Not log Is Nothing Then

                If (Not log.Errors Is Nothing) AndAlso (log.Errors.Length > 0) Then

                    If ExpertisApp.GenerateMessage("Existen errores de documentos. ¿Desea exportarlos a un fichero excel?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        Dim flt As New Filter(FilterUnionOperator.Or)
                        For Each err As ClassErrors In log.Errors
                            flt.Add("IDProveedor", FilterOperator.Equal, err.Elements)
                        Next
                        Dim dtError As DataTable = New DataEngine().Filter("tbMaestroProveedor", flt, "IDProveedor, DescProveedor, RazonSocial, CifProveedor")
                        Util.DataTableToExcel(dtError)

                    End If

                End If

                Dim frm As New frmMostrarLog()
                frm.Abrir(log.Errors, log.CreatedElements, "")

                General.ActionRefreshCIForm(programID)

            End If

        End If

    End Sub

End Class

''' <summary>
''' Sales invoices are validated from a query rather than a table, and no Excel export is offered.
''' </summary>
Public Class DocumentoIdentificativoFV
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute

        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then

            Dim lstIDs As List(Of Object) = (From rw As DataRow In record.AsEnumerable Select rw("IDFactura")).Distinct.ToList()

            ' The document type comes from the invoice and falls back to the customer's when the
            ' invoice value is null. The country is taken only from the invoice.
            Dim Sql As String = "SELECT F.IDFactura, F.CifCliente, COALESCE(F.TipoDocIdentidad, C.TipoDocIdentidad) AS TipoDocIdentidad, F.IDPais, C.IDCliente FROM tbFacturaVentaCabecera F INNER JOIN tbMaestroCliente C ON F.IDCliente = C.IDCliente"
            ' The query text is passed where the master actions pass a table name, and IDFactura
            ' is the key the selected IDs are matched on.
            Dim dtValidacionDoc As New DataValidacionDocumentoIdentificativoMasivo(Sql, "IDFactura", lstIDs.ToArray, FilterType.String)

            Dim log As LogProcess = ExpertisApp.ExecuteTask(Of DataValidacionDocumentoIdentificativoMasivo, LogProcess)(AddressOf ValidacionDocumentoIdentificativoMasivo, dtValidacionDoc)

            If Not log Is Nothing Then
                Dim frm As New frmMostrarLog()
                frm.Abrir(log.Errors, log.CreatedElements, "")
                General.ActionRefreshCIForm(programID)
            End If

        End If

    End Sub

End Class

Public Class DocumentoIdentificativoFC
    Implements IAction

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute

        If Not record Is Nothing AndAlso record.Rows.Count > 0 Then

            Dim lstIDs As List(Of Object) = (From rw As DataRow In record.AsEnumerable Select rw("IDFactura")).Distinct.ToList()

            ' Unlike the sales version, both the document type and the country fall back to the
            ' supplier's values when the invoice values are null.
            Dim Sql As String = "SELECT F.IDFactura, F.CifProveedor, COALESCE(F.TipoDocIdentidad, P.TipoDocIdentidad) AS TipoDocIdentidad, COALESCE(F.IDPais, P.IDPais) AS IDPais, P.IDProveedor FROM tbFacturaCompraCabecera F INNER JOIN tbMaestroProveedor P ON F.IDProveedor = P.IDProveedor"
            Dim dtValidacionDoc As New DataValidacionDocumentoIdentificativoMasivo(Sql, "IDFactura", lstIDs.ToArray, FilterType.String)

            Dim log As LogProcess = ExpertisApp.ExecuteTask(Of DataValidacionDocumentoIdentificativoMasivo, LogProcess)(AddressOf ValidacionDocumentoIdentificativoMasivo, dtValidacionDoc)

            If Not log Is Nothing Then
                Dim frm As New frmMostrarLog()
                frm.Abrir(log.Errors, log.CreatedElements, "")
                General.ActionRefreshCIForm(programID)
            End If

        End If

    End Sub

End Class
