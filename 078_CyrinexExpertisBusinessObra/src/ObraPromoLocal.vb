' Manages the sale record of an individual unit, stored in tbObraPromoLocal. GenerarFichaVenta
' copies a unit-type row into a new sale record and raises the type's QFichasGeneradas counter.
' Deleting a record runs EliminarfichaGenerada, which lowers that counter again and also lowers
' QVendida when the record was sold. UpdateContrato stores a contract document on an existing
' record, and updates are delegated to ObraCabecera. Text comparison makes the column-name checks
' below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData
Imports Cyrinex.Expertis.Engine.DAL.SQLGenerator
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class ObraPromoLocal
    Inherits BusinessHelper

    ''' <summary>
    ''' Table name handed to the base BusinessHelper.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraPromoLocal"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Creación "
    ' Para que, al actualizar por detras, actualice las Ventas de esta obra
    Public Overrides ReadOnly Property UpdateDelegatedOn() As BusinessHelper
        Get
            Return BusinessHelper.CreateBusinessObject("ObraCabecera")
        End Get
    End Property

#End Region

#Region " Borrado "

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' Runs once for each deleted row, after the tasks registered by the base class.
        deleteProcess.AddTask(Of DataRow)(AddressOf EliminarfichaGenerada)
    End Sub

    ''' <summary>
    ''' Keeps the type counters in step with the records. Example: a type with QFichasGeneradas 3
    ''' and QVendida 1 goes to 2 and 0 when a sold record is deleted. When the type row is not
    ''' found, nothing changes.
    ''' </summary>
    <Task()> Public Shared Sub EliminarfichaGenerada(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim bObraPromoTipoLocal As New ObraPromoTipoLocal
        Dim dtObraPromoTipoLocal As DataTable = bObraPromoTipoLocal.SelOnPrimaryKey(data("IDTipoLocal"))
        If dtObraPromoTipoLocal.Rows.Count > 0 Then
            If CBool(data("Vendido")) Then dtObraPromoTipoLocal.Rows(0)("QVendida") -= 1
            dtObraPromoTipoLocal.Rows(0)("QFichasGeneradas") -= 1
            BusinessHelper.UpdateTable(dtObraPromoTipoLocal)
        End If
    End Sub
#End Region

#Region "Crear ficha venta"

    ''' <summary>
    ''' Returns the IDLocal of the first new record. When the type is not found the function ends
    ''' without a Return, so it yields the Integer default 0.
    ''' </summary>
    <Task()> Public Shared Function GenerarFichaVenta(ByVal IDTipoLocal As Integer, ByVal services As ServiceProvider) As Integer
        Dim bObraPromoTipoLocal As New ObraPromoTipoLocal
        Dim dtObraPromoTipoLocal As DataTable = bObraPromoTipoLocal.SelOnPrimaryKey(IDTipoLocal)
        If Not dtObraPromoTipoLocal Is Nothing AndAlso dtObraPromoTipoLocal.Rows.Count > 0 Then
            Dim bObraPromoLocal As New ObraPromoLocal
            Dim dtObraPromoLocal As DataTable = bObraPromoLocal.AddNew()
            Dim drNew As DataRow
            For Each drOrig As DataRow In dtObraPromoTipoLocal.Rows
                drNew = dtObraPromoLocal.NewRow
                For Each col As DataColumn In drOrig.Table.Columns
                    ' Every other column is copied across by name, so the sale table needs a
                    ' column with the same name for each one.
                    If Not col.ColumnName = "DescTipoLocal" _
                        And Not col.ColumnName = "FechaVenta" _
                        And Not col.ColumnName = "QConstruida" _
                        And Not col.ColumnName = "QFichasGeneradas" _
                        And Not col.ColumnName = "QVendida" _
                        And Not col.ColumnName = "URLPlanoTipoLocal" Then

                        drNew(col.ColumnName) = drOrig(col.ColumnName)
                    End If
                Next
                ' A fresh autonumeric replaces any IDLocal carried over from the type row.
                drNew("IDLocal") = AdminData.GetAutoNumeric
                drNew("DescLocal") = drOrig("DescTipoLocal")
                dtObraPromoLocal.Rows.Add(drNew)
            Next
            ' The new record is saved before the type's counter is raised.
            bObraPromoLocal.Update(dtObraPromoLocal)
            dtObraPromoTipoLocal.Rows(0)("QFichasGeneradas") += 1
            BusinessHelper.UpdateTable(dtObraPromoTipoLocal)

            Return dtObraPromoLocal.Rows(0)("IDLocal")
        Else
        End If
    End Function

#End Region

#Region "dataUpdateContradata"
    ''' <summary>
    ''' Serializable payload for UpdateContrato, carrying the record key and the contract value to
    ''' store.
    ''' </summary>
    <Serializable()> _
    Public Class dataUpdateContrato
        Public IDLocal As Integer
        Public Contrato As String

        Public Sub New(ByVal IDLocal As Integer, ByVal Contrato As String)
            Me.IDLocal = IDLocal
            Me.Contrato = Contrato
        End Sub
    End Class
#End Region

#Region "UpdateContrato"
    ''' <summary>
    ''' Does nothing when no record matches IDLocal.
    ''' </summary>
    <Task()> Public Shared Sub UpdateContrato(ByVal data As dataUpdateContrato, ByVal services As ServiceProvider)
        Dim bLocal As New ObraPromoLocal
        Dim dtObraPromoLocal As DataTable = bLocal.SelOnPrimaryKey(data.IDLocal)
        If Not IsNothing(dtObraPromoLocal) AndAlso dtObraPromoLocal.Rows.Count > 0 Then
            dtObraPromoLocal.Rows(0)("DocContratoLocal") = data.Contrato
            BusinessHelper.UpdateTable(dtObraPromoLocal)
        End If
    End Sub
#End Region

End Class
