' Links a purchase invoice to another purchase invoice of the same supplier, called its DUA
' invoice, from a list action. The first selected row is checked against three rules. A selection
' form is then opened, filtered to matching candidates. The confirmed pair is passed to the
' AsociarFacturaDUA business process, and the maintenance form is reloaded. Only the first
' selected row is used, and any other entity is ignored.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.Global

Public Class AsociarFacturaDUA
    Implements IAction

#Region "Miembros de IAction"

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, ByVal record As System.Data.DataTable) Implements IAction.Execute

        If (Not record Is Nothing) AndAlso (record.Rows.Count > 0) Then

            ' Under Option Compare Text this name match ignores case. Any other entity returns
            ' without a message.
            If entityName = GetType(FacturaCompraCabecera).Name Then
                ' A non-empty IDFacturaDUA means this invoice is already linked.
                If Length(record.Rows(0)("IDFacturaDUA")) > 0 Then
                    ExpertisApp.GenerateMessage("La factura ya tiene asociado un DUA.")
                    Exit Sub
                End If
                ' Only invoices in Pendiente state may take a DUA.
                If record.Rows(0)("Estado") <> enumfccEstado.Pendiente Then
                    ExpertisApp.GenerateMessage("Sólo se puede asociar un DUA a una factura sin contabilizar.")
                    Exit Sub
                End If
                ' An invoice that has NReferencia set cannot receive a DUA.
                If Length(record.Rows(0)("NReferencia")) > 0 Then
                    ExpertisApp.GenerateMessage("No se puede asociar un DUA a una Factura DUA (Referencia)")
                    Exit Sub
                End If

                ' Nz turns a null IDFactura into 0 before it is used in the filter and the link.
                Dim idFacDua As Integer = Nz(record.Rows(0)("IDFactura"), 0)
                Dim frmFactura As New frmSeleccionarFactura
                frmFactura.LoadEntity = entityName

                frmFactura.LoadDisplayField = "NFactura"
                frmFactura.LoadSecondaryDataFields = "IDFactura"
                frmFactura.LoadViewName = "advFacturaCompraDUA"
                Dim flt As Filter
                flt = New Filter
                ' Excludes the current invoice from its own candidate list.
                flt.Add("IDFactura", FilterOperator.NotEqual, idFacDua, FilterType.String)
                flt.Add("IDProveedor", FilterOperator.Equal, record.Rows(0)("IDProveedor"), FilterType.Numeric)
                flt.Add("Estado", FilterOperator.Equal, enumfccEstado.Pendiente, FilterType.String)

                ' The date compared depends on the manual-declaration flag. If
                ' FechaDeclaracionManual is True, candidates must share FechaParaDeclaracion.
                ' Otherwise they must share FechaFactura. A null flag counts as False.
                If Nz(record.Rows(0)("FechaDeclaracionManual"), False) Then
                    flt.Add("FechaParaDeclaracion", FilterOperator.Equal, record.Rows(0)("FechaParaDeclaracion"), FilterType.Date)
                Else
                    flt.Add("FechaFactura", FilterOperator.Equal, record.Rows(0)("FechaFactura"), FilterType.Date)
                End If
                flt.Add(New IsNullFilterItem("NReferencia", False))
                frmFactura.LoadFilter = flt
                ' Only OK creates the link. Cancelling leaves the data untouched and shows no
                ' message.
                If frmFactura.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim dataAsociar As New DataAsociarFacturaDUA(idFacDua, frmFactura.IDFactura)
                    ' Runs the link as a task with the current invoice's ID first and the chosen
                    ' invoice's ID second, then confirms and reloads the form.
                    ExpertisApp.ExecuteTask(Of DataAsociarFacturaDUA)(AddressOf Business.ActualizacionesDirectas.ProcesoAsociarFacturaDUA.AsociarFacturaDUA, dataAsociar)
                    ExpertisApp.GenerateMessage("Se ha asignado la Factura DUA.")
                    General.ActionRefreshSimpleForm(programID)
                End If
            End If

        End If

    End Sub

#End Region

End Class
