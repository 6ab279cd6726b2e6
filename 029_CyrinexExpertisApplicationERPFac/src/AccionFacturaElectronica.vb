Option Compare Text

#Region " Imports "
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports System.Net.Mail
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
#End Region
Partial Public Class AccionFacturaElectronica
    Implements IAction

#Region "Variables globales"
    ''' <summary>
    ''' Shared by validation, generation and result display, so rejected and generated invoices
    ''' of one run end up in the same log.
    ''' </summary>
    Dim log As Business.General.LogProcess

#End Region

#Region "Metodos privados"

#Region "Generar factura electronica"
    ''' <summary>
    ''' Asks for the file type and option, validates the invoices and generates them. It returns
    ''' the chosen type (0 PDF, 1 XML) even when no invoice passed, so the caller can still show
    ''' the errors. It returns Nothing if the dialog is cancelled.
    ''' </summary>
    Private Function GenerarFacturasElectronicas(ByVal facturas As DataTable) As Integer?
        Dim continuar As Boolean
        Using frm As New FrmSelFactElec
        'Si se seleccina una sola factura
        If facturas.Rows.Count = 1 Then
            ' With one invoice, the dialog starts from that customer's permission. With
            ' several invoices the permissions may differ, so Forzar is used and each invoice
            ' is checked afterwards.
            frm.TipoPermiso = CType(facturas.Rows(0)("FacturaElectronica"), enumPermisoFactElec)
        Else
            frm.TipoPermiso = enumPermisoFactElec.Forzar
        End If
        continuar = frm.ShowDialog() = DialogResult.OK

        If continuar Then
            Dim facturasValidadas As DataTable = ValidarFacturasElectronicas(facturas, frm.TipoFichero, frm.OpcionFichero)
            ' When every invoice was rejected nothing is generated, but the rejections stay in
            ' the log.
            If facturasValidadas.Rows.Count <> 0 Then
                Select Case frm.TipoFichero
                    Case 0
                        FacturacionElectronicaPdf.GenerarFirmarEnviarFacturaPDF(log, facturasValidadas, frm.OpcionFichero, frm.AliasInforme)
                    Case 1
                        FacturacionElectronicaXml.GenerarFirmarEnviarFacturaXML(log, facturasValidadas, frm.OpcionFichero)
                End Select
            End If
            Return frm.TipoFichero
        Else
            Return Nothing
        End If
        End Using
    End Function

#Region "Validacion de las facturas para facturas electronicas"

    ''' <summary>
    ''' Funcion que valida una tabla de facturas para la generacion de facturas electronicas:
    ''' Para poder generar facturas electronicas: 
    ''' 1. El cliente tiene que tener permisos de generacion de ficheros PDF o XML.
    ''' 2. Si se envia por correo electronico, el cliente tiene que tener un email.
    ''' 3. La factura no puede tener ya generado el fichero del tipo solicitado.
    ''' </summary> 
    ''' <param name="facturas">Tabla con las facturas de las que se desea generar facturas electronicas.</param>
    ''' <returns>Tabla validada de facturas.</returns>
    ''' <remarks></remarks>
    Private Function ValidarFacturasElectronicas(ByVal facturas As DataTable, ByVal tipoPermiso As Integer, ByVal opcionFichero As Integer) As DataTable
        'Clonamos la estructura de las cabeceras de facturas
        Dim facturasValidas As DataTable = facturas.Clone

        ' Each invoice is either copied into the result or adds exactly one error to the log,
        ' keyed by NFactura. The checks run in this order: no permission, then a missing Email
        ' when opcionFichero is 2 or above (sending by mail), then the type check. An empty
        ' input gives an empty table with the same columns.
        For Each cabeceraFactura As DataRow In facturas.Rows
            'Comprobamos que el cliente tiene permisos para la generacion de facturas electronicas
            If cabeceraFactura("FacturaElectronica") = enumPermisoFactElec.NoAcepta Then
                FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | no tiene permisos de generación de ficheros PDF ni XML.", cabeceraFactura("IDCliente")))
                'Comprobamos que el cliente de la factura dispone de un email a enviar
            ElseIf opcionFichero >= 2 AndAlso [Global].Length(cabeceraFactura("Email")) = 0 Then
                FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | no tiene ningún email configurado para el envío por correo electrónico.", cabeceraFactura("IDCliente")))
            Else
                'Segun el tipo de permiso comprobamos que para PDF o para XML existe un fichero ya generado y aceptado como factura.
                Select Case tipoPermiso
                    'Solo si el tipo del permiso es para PDF
                    Case 0
                        'Para PDF
                        If cabeceraFactura("FacturaElectronica") = enumPermisoFactElec.Forzar OrElse cabeceraFactura("FacturaElectronica") = enumPermisoFactElec.NoEmail Then
                            ' A PDF needs the Forzar or NoEmail permission. A non-empty
                            ' DirecFacturaPDF means the file already exists, so the invoice is
                            ' not generated again.
                            If [Global].Length(cabeceraFactura("DirecFacturaPDF")) = 0 Then
                                'Si no nos dice que ya hay factura electronica.
                                facturasValidas.ImportRow(cabeceraFactura)
                            Else
                                FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | ya ha generado la Factura | en Pdf.", cabeceraFactura("IDCliente"), cabeceraFactura("NFactura")))
                            End If
                        Else
                            'El cliente no tiene permisos para generar documentos PDF.
                            FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | no tiene permisos para generar la Factura en Pdf.", cabeceraFactura("IDCliente")))
                        End If
                        'Solo si el tipo del permiso es para XML
                    Case 1
                        ' An XML needs the Forzar or SoloEmail permission and an empty
                        ' DirecFacturaXML.
                        If cabeceraFactura("FacturaElectronica") = enumPermisoFactElec.Forzar OrElse cabeceraFactura("FacturaElectronica") = enumPermisoFactElec.SoloEmail Then
                            'Para XML
                            If [Global].Length(cabeceraFactura("DirecFacturaXML")) = 0 Then
                                'Si no nos dice que ya hay factura electronica.
                                facturasValidas.ImportRow(cabeceraFactura)
                            Else
                                FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | ya ha generado la Factura | en Pdf.", cabeceraFactura("IDCliente"), cabeceraFactura("NFactura")))
                            End If
                        Else
                            'El cliente no tiene permisos para generar documentos XML.
                            FacturacionElectronicaGeneral.AddErrorToLog(log, CStr(cabeceraFactura("NFactura")), ExpertisApp.Traslate("El Cliente | no tiene permisos para generar la Factura en Xml.", cabeceraFactura("IDCliente")))
                        End If
                End Select
            End If

        Next
        ' A tipoPermiso other than 0 or 1 imports nothing and logs nothing for invoices that
        ' passed the first two checks.
        Return facturasValidas
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Turns the shared log into a result table for the chosen type. Any other type shows
    ''' nothing.
    ''' </summary>
    Private Sub MostrarResultadoProceso(ByVal tipoPermiso As Integer)
        Dim dtResultado As DataTable = Nothing
        Select Case tipoPermiso
            Case 0

                dtResultado = FacturacionElectronicaGeneral.TratarGenerarFacturasPdfLog(log)
            Case 1
                dtResultado = FacturacionElectronicaGeneral.TratarGenerarFacturasXmlLog(log)
        End Select
        If Not dtResultado Is Nothing Then
            FacturacionElectronicaGeneral.MostrarLog(dtResultado)
        End If
    End Sub

#End Region

End Class
