Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data

''' <summary>
''' Payment form entity: rows need IDFormaPago and FormaPagoEDI, and a new IDFormaPago must not
''' already be stored.
''' </summary>
Public Class EDIFormaPago

    Inherits BusinessHelper

#Region " Constantes "

    Private Const cnEntidad As String = "tbEDIFormaPago"

#End Region


    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub


#Region "Validaciones"

    ''' Registro de las tareas a realizar por Validate
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Tasks run in this order: the code is required, then the value, then the duplicate
        ' check against stored rows.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDFormaPago)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarFormaPagoEDI)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub 'RegisterValidateTasks

    ''' <summary>
    ''' Comprueba existe el campo IDFormaPago y no es nulo. 
    ''' </summary>
    ''' <param name="data">Fila para validar.</param>
    ''' <param name="services">Proveedor de servicios.</param>
    <Task()> Friend Shared Sub ValidarIDFormaPago(ByVal data As DataRow, ByVal services As ServiceProvider)
        'Comprueba que no sea nulo el IDFormaPago
        If Length(data("IDFormaPago")) = 0 Then
            ApplicationService.GenerateError("El código de la Forma de Pago EDI es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Comprueba existe el campo FormaPagoEDI y no es nulo. 
    ''' </summary>
    ''' <param name="data">Fila para validar.</param>
    ''' <param name="services">Proveedor de servicios.</param>
    <Task()> Friend Shared Sub ValidarFormaPagoEDI(ByVal data As DataRow, ByVal services As ServiceProvider)
        'Comprueba que no sea nulo el FormaPagoEDI
        If Length(data("FormaPagoEDI")) = 0 Then
            ApplicationService.GenerateError("La Forma de Pago EDI es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Comprueba que no se introduzcan registros duplicados en tbEDIFormaPago. 
    ''' </summary>
    ''' <param name="data">Fila para validar.</param>
    ''' <param name="services">Proveedor de servicios.</param>
    <Task()> Friend Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        'Comprueba que no se introduzcan registros duplicados
        If data.RowState = DataRowState.Added Then
            ' Only added rows are checked, so saving an existing row does not find itself by
            ' primary key and fail.
            Dim oFormaPago As New EDIFormaPago
            Dim dr As DataTable
            Dim prmtr(0) As Object
            ' IDFormaPago alone is passed as the primary key for the lookup.
            prmtr(0) = data("IDFormaPago")
            dr = oFormaPago.SelOnPrimaryKey(prmtr)
            ' Any stored row with the same code counts as a duplicate; a Nothing table is
            ' treated as none found.
            If (Not (dr Is Nothing)) AndAlso dr.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Forma de Pago introducida ya existe.")
            End If
        End If
    End Sub

#End Region

End Class
