' Picks which confirming payment-file generator to run for a payment batch, based on the
' TipoConfirming code stored on the company's own bank record. GenerarFicheroConfirming looks that
' bank up by the IDBancoPropio in the request. It hands the same DataFicheros and ServiceProvider
' to the matching bank-specific generator through ProcessServer.ExecuteTask and returns that
' generator's DataTable unchanged. DataFicheros carries the request, and DatosBancoFicheros groups
' a bank account's identifying fields as strings.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.ModelosBancarios.ConfirmingBankinter
Imports Cyrinex.Expertis.Business.ModelosBancarios.ConfirmingBankia
Imports Cyrinex.Expertis.Business.Negocio

Public Class FicheroConfirming

    ''' <summary>
    ''' Returns the chosen generator's table, or Nothing after raising an error when no bank record
    ''' matches the requested ID.
    ''' </summary>
    <Task()> Public Shared Function GenerarFicheroConfirming(ByVal datosConf As DataFicheros, ByVal services As ServiceProvider) As DataTable

        ' Only the first matching row is used, so the result depends on IDBancoPropio identifying
        ' a single bank.
        Dim datBancoP As DataTable = New BancoPropio().Filter(New StringFilterItem("IDBancoPropio", FilterOperator.Equal, datosConf.IDBancoPropio), Nothing, "IDBancoPropio, TipoConfirming")

        If Not datBancoP Is Nothing AndAlso datBancoP.Rows.Count > 0 Then

            ' A null code becomes -1, which matches none of 0 to 6, so it falls to the final
            ' branch: a missing code, or an unknown one such as 9, is generated in the BBVA
            ' format, the same as code 1.
            Dim tipoConfirming As Object = Nz(datBancoP.Rows(0)("TipoConfirming"), -1)

            If tipoConfirming = 0 Then 'Confirming Estándar - enumFichRemesaPagoConfirmingEstandar
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingEstandar.GenerarFicheroConfirmingEstandar, datosConf, services)
            ElseIf tipoConfirming = 1 Then ' Confirming BBVA - enumFichRemesaPagoConfirmingBBVA
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingBBVA.GenerarFicheroConfirmingBBVA, datosConf, services)
            ElseIf tipoConfirming = 2 Then 'Confirming Bankinter - enumFichRemesaPagoConfirmingBankinter
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingBankinter.GenerarFicheroConfirmingBankinter, datosConf, services)
            ElseIf tipoConfirming = 3 Then 'Confirming Kutxabank - enumFichRemesaPagoConfirmingKutxabank
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingKutxabank.GenerarFicheroConfirmingKutxabank, datosConf, services)
            ElseIf tipoConfirming = 4 Then 'Confirming Bankia - enumFichRemesaPagoConfirmingBankia
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingBankia.GenerarFicheroConfirmingBankia, datosConf, services)
            ElseIf tipoConfirming = 5 Then 'Confirming Santander - enumFichRemesaPagoConfirmingSantander
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingSantander.GenerarFicheroConfirmingSantander, datosConf, services)
            ElseIf tipoConfirming = 6 Then 'Confirming Sabadell - enumFichRemesaPagoConfirmingSabadell
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingSabadell.GenerarFicheroConfirmingSabadell, datosConf, services)
            Else 'Confirming BBVA
                Return ProcessServer.ExecuteTask(Of DataFicheros, DataTable)(AddressOf ConfirmingBBVA.GenerarFicheroConfirmingBBVA, datosConf, services)
            End If
        Else
            ' The message includes the requested ID in quotes so the missing bank can be
            ' identified.
            ApplicationService.GenerateError("No hay un Banco Propio configurado con el valor |.", Quoted(datosConf.IDBancoPropio))
            Return Nothing
        End If

    End Function

End Class

<Serializable()> _
Public Class DataFicheros
    ''' <summary>
    ''' The dispatcher never reads the TipoConfirming field here; the format always comes from the
    ''' bank record's TipoConfirming column instead.
    ''' </summary>
    Public IDProcess As Guid
    Public IDBancoPropio As String
    Public TipoFichero As enumTipoFicheroTrans
    Public FechaEmision As Date
    Public Fichero As String
    Public TipoConfirming As enumFichRemesaPago

End Class

<Serializable()> _
Public Class DatosBancoFicheros
    Public Entidad, Sucursal, DC, NCuenta, Direccion, CodClie As String
    Public PrefijoIBAN, Sufijo, IDBanco, CodigoIBAN, SWIFT As String
End Class
