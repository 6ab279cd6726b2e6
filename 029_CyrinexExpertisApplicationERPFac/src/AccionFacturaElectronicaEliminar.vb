' Deletes the electronic invoice files generated for the selected sales invoices, after the user
' confirms. Execute asks the question, makes sure the rows carry the stored PDF and XML paths,
' then runs a PDF route and an XML route for each invoice. Each route deletes the stored file when
' a path is recorded; otherwise it builds the expected file name in a "Pendientes\<year>" folder
' and deletes it along with its .direc and .serie companions. Every step writes into the shared
' log, which is handed to FacturacionElectronicaGeneral at the end. Option Compare Text makes the
' Select Case and path-prefix comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAO
Imports Cyrinex.Expertis.Engine.UI

Public Class AccionFacturaElectronicaEliminar
    Implements Cyrinex.Expertis.Engine.IAction

#Region " Atributos "

    ''' <summary>
    ''' Created anew on each confirmed run, before any helper runs, because every helper writes its
    ''' successes and errors into it.
    ''' </summary>
    Private log As LogProcess

#End Region

#Region " Metodos IAccion "

    Public Sub Execute(ByVal entityName As String, ByVal programID As System.Guid, _
                       ByVal record As System.Data.DataTable) Implements Cyrinex.Expertis.Engine.IAction.Execute

        ' A Nothing or empty selection only shows a message and deletes nothing.
        If Not record Is Nothing AndAlso record.Rows.Count <> 0 Then

            Dim txtQuestion As String

            'Borrar factura electrónica
            Select Case entityName
                ' Only the sales invoice header entity is handled; any other entity name falls
                ' through without a message.
                Case GetType(FacturaVentaCabecera).Name

                    txtQuestion = ExpertisApp.Traslate("¿Desea eliminar la factura electrónica generada?")

                    ' The question switches to the plural wording as soon as more than one row is
                    ' selected.
                    If record.Rows.Count > 1 Then
                        txtQuestion = ExpertisApp.Traslate("¿Desea eliminar las facturas electrónicas generadas?")
                    End If

                    If ExpertisApp.GenerateMessage(txtQuestion, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                        Windows.Forms.DialogResult.Yes Then

                        log = New Business.General.LogProcess

                        ' The selection is replaced by a table that is sure to have the columns
                        ' the deletion methods read.
                        record = ObtenerInformacionProceso(record)

                        EliminarFacturasElectronicas(record)

                        ' The log is processed before the form refresh, so the result shown covers
                        ' every invoice in this run.
                        FacturacionElectronicaGeneral.TratarLogFacturasEliminadas(log)

                        FacturacionElectronicaGeneral.ActionRefreshForm(programID)

                    End If

            End Select
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros para eliminar la Factura Electrónica.")
        End If
    End Sub

#End Region

#Region " Métodos privados "

    ''' <summary>
    ''' Reloads the invoices only when either path column is missing, using the distinct non-null
    ''' IDFactura values. For example, selected IDs 5, 5, 7 and a null become the filter IN (5, 7),
    ''' which returns two rows.
    ''' </summary>
    Private Function ObtenerInformacionProceso(ByVal facturas As DataTable) As DataTable

        If Not facturas.Columns.Contains("DirecFacturaPDF") OrElse Not facturas.Columns.Contains("DirecFacturaXML") Then
            Dim listIdsFactura As Object(), filtro As Filter
            listIdsFactura = (From cabeceraFactura As DataRow In facturas _
                             Where Not cabeceraFactura.IsNull("IDFactura") _
                             Select cabeceraFactura("IDFactura")).Distinct.ToArray
            filtro = New Filter
            filtro.Add(New InListFilterItem("IDFactura", listIdsFactura))
            facturas = New FacturaVentaCabecera().Filter(filtro, , "IDFactura, IDContador, NFactura, FechaFactura, DirecFacturaPDF, DirecFacturaXML")
        End If

        Return facturas
    End Function

    Private Sub EliminarFacturasElectronicas(ByVal facturas As DataTable)

        Dim pathFicherosPendientes As String
        Dim concatenarSerie As Boolean

        pathFicherosPendientes = (New Parametro).DirectorioFactElec()
        concatenarSerie = FacturacionElectronicaGeneral.ConcatenarSerieFacturaVenta()

        For Each factura As DataRow In facturas.Rows
            ' Plain And, not AndAlso, so both the PDF and the XML routes always run for each
            ' invoice. The "no file found" error is logged only when neither route reports a
            ' deletion.
            If Not EliminarFacturaPdf(factura, pathFicherosPendientes, concatenarSerie) And Not EliminarFacturaXml(factura, concatenarSerie) Then
                FacturacionElectronicaGeneral.AddErrorToLog(Me.log, CStr(factura("NFactura")), _
                                                            ExpertisApp.Traslate("No se ha encontrado ningún fichero relacionado con la Factura."))
            End If
        Next

    End Sub

    Private Function EliminarFacturaPdf(ByVal f As DataRow, _
                                        ByVal pathFicherosPendientes As String, _
                                        ByVal concatenarSerie As Boolean) As Boolean

        Dim pathPendientesFecha As String, fechaFactura As String, nFacturaTrat As String
        Dim nombreFichero As String, pathFichero As String, pathFicheroS As String

        ' A stored PDF path leads to deleting that exact file, its document-management record and
        ' the invoice's electronic-invoice mark. True is returned whether or not the file was
        ' actually on disk.
        If Length(f.Item("DirecFacturaPDF")) Then
            EliminarFicheroRuta(CStr(f.Item("DirecFacturaPDF")), CStr(f.Item("NFactura")))
            EliminarFicheroGestionDocumental(CInt(f.Item("IDFactura")))
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf FacturaVentaCabecera.QuitarFacturaElectronica, CInt(f.Item("IDFactura")))
            FacturacionElectronicaGeneral.AddElementToLog(Me.log, CInt(f.Item("IDFactura")), CStr(f.Item("NFactura")))
            Return True
        Else
            ' Without a stored path, the expected location is rebuilt. For example, a base of
            ' "C:\FE" gives "C:\FE\Pendientes\<year>\". The name is the formatted date, "_" and
            ' the invoice number with special symbols treated, so IDContador "A" and number "123"
            ' give "<date>_A123" when the series is concatenated.
            pathPendientesFecha = pathFicherosPendientes & "\Pendientes\" & FacturacionElectronicaGeneral.GetYearOfDateString(CDate(f.Item("FechaFactura"))) & "\"
            fechaFactura = FacturacionElectronicaGeneral.GetFormattedDate(CDate(f.Item("FechaFactura")))
            nFacturaTrat = FacturacionElectronicaGeneral.TratarSimbolosEspeciales(CStr(f.Item("NFactura")))
            If concatenarSerie Then
                nFacturaTrat = f.Item("IDContador") & nFacturaTrat
            End If
            nombreFichero = fechaFactura & "_" & nFacturaTrat
            pathFichero = pathPendientesFecha & nombreFichero & ".pdf"
            pathFicheroS = pathPendientesFecha & nombreFichero & "_S.pdf"

            ' OrElse stops at the first file deleted, so the signed "_S.pdf" is tried only when
            ' the plain ".pdf" was not removed.
            If EliminarFicheroRuta(pathFichero, nFacturaTrat) OrElse EliminarFicheroRuta(pathFicheroS, nFacturaTrat) Then
                FacturacionElectronicaGeneral.AddElementToLog(Me.log, CInt(f.Item("IDFactura")), nFacturaTrat)
                ' Companion files are looked for only after a PDF in that folder was deleted, so
                ' the folder is known to exist when GetFiles is called.
                EliminarFicheroDirec(pathPendientesFecha, nombreFichero)
                EliminarFicheroSerie(pathPendientesFecha, nombreFichero)
                Return True
            End If
        End If

        Return False
    End Function

    Private Function EliminarFacturaXml(ByVal f As DataRow, ByVal concatenarSerie As Boolean) As Boolean

        Dim pathFacturaElectronica As String, dtRuta As DataTable
        Dim nombreFichero As String, pathFichero As String, pathFicheroS As String
        Dim fechaFactura As String, nFacturaTrat As String, pathPendientesFecha As String

        If Length(f.Item("DirecFacturaXML")) Then
            EliminarFicheroRuta(CStr(f.Item("DirecFacturaXML")), CStr(f.Item("NFactura")))
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf FacturaVentaCabecera.QuitarFacturaElectronicaXML, CInt(f.Item("IDFactura")))
            FacturacionElectronicaGeneral.AddElementToLog(Me.log, CInt(f.Item("IDFactura")), CStr(f.Item("NFactura")))
            Return True
        Else
            ' The XML base folder comes from the first file-model row of type FACTURAE. When there
            ' is no such row, the route reports False.
            dtRuta = New Business.Ficheros.FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", "FACTURAE"), , "TOP 1 RutaFichero")
            If dtRuta.Rows.Count <> 0 Then
                pathFacturaElectronica = CStr(dtRuta.Rows(0).Item("RutaFichero"))
                ' Takes the year straight from the date, not through GetYearOfDateString as the
                ' PDF route does.
                pathPendientesFecha = pathFacturaElectronica & "\Pendientes\" & Convert.ToDateTime(f.Item("FechaFactura")).Year & "\"
                fechaFactura = FacturacionElectronicaGeneral.GetFormattedDate(CDate(f.Item("FechaFactura")))
                nFacturaTrat = FacturacionElectronicaGeneral.TratarSimbolosEspeciales(CStr(f.Item("NFactura")))
                If concatenarSerie Then
                    nFacturaTrat = f.Item("IDContador") & nFacturaTrat
                End If
                nombreFichero = fechaFactura & "_" & nFacturaTrat
                pathFichero = pathPendientesFecha & nombreFichero & ".xml"
                ' The signed XML variant has the ".xsig" extension, not ".xml".
                pathFicheroS = pathPendientesFecha & nombreFichero & "_S.xsig"
                If EliminarFicheroRuta(pathFichero, nFacturaTrat) OrElse EliminarFicheroRuta(pathFicheroS, nFacturaTrat) Then
                    FacturacionElectronicaGeneral.AddElementToLog(Me.log, CInt(f.Item("IDFactura")), nFacturaTrat)
                    EliminarFicheroDirec(pathPendientesFecha, nombreFichero)
                    EliminarFicheroSerie(pathPendientesFecha, nombreFichero)
                    Return True
                End If
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns True only when the file existed and was deleted. A missing file leaves the default
    ''' False. A failure is logged under nFactura and also returns False; companion files pass no
    ''' number, so their errors are logged with an empty one.
    ''' </summary>
    Private Function EliminarFicheroRuta(ByVal pathFichero As String, Optional ByVal nFactura As String = "") As Boolean

        Try
            If IO.File.Exists(pathFichero) Then
                IO.File.Delete(pathFichero)
                Return True
            End If
        Catch ex As Exception
            FacturacionElectronicaGeneral.AddErrorToLog(Me.log, nFactura, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Finds the document link by entity name, field IDFactura and the id compared as a string.
    ''' Only the master document of the first matching link is deleted.
    ''' </summary>
    Private Sub EliminarFicheroGestionDocumental(ByVal idFactura As Integer)

        Dim filtroFD As Filter, dtDoc As DataTable, maestroDoc As DcmMaestroDocumento

        filtroFD = New Filter
        filtroFD.Add("Entidad", FilterOperator.Equal, GetType(FacturaVentaCabecera).Name)
        filtroFD.Add("Campo1", FilterOperator.Equal, "IDFactura")
        filtroFD.Add("Valor1", FilterOperator.Equal, idFactura, FilterType.String)
        dtDoc = New DcmDocumentoEntidad().Filter(filtroFD, , )
        If dtDoc.Rows.Count() <> 0 Then
            maestroDoc = New DcmMaestroDocumento
            maestroDoc.Delete(maestroDoc.SelOnPrimaryKey(dtDoc.Rows(0).Item("IDDocumento")))
        End If

    End Sub

    ''' <summary>
    ''' The wildcard can return more than the intended name, so the case-insensitive prefix check
    ''' confirms the file starts with the folder and base name. Only the first match is deleted.
    ''' </summary>
    Private Sub EliminarFicheroDirec(ByVal pathPendientesFecha As String, ByVal nombreFichero As String)

        Dim ficheros As String(), fichero As String

        ficheros = System.IO.Directory.GetFiles(pathPendientesFecha, nombreFichero & "_*.direc")
        For Each fichero In ficheros
            If Left(fichero, pathPendientesFecha.Length + nombreFichero.Length) = pathPendientesFecha & nombreFichero Then
                EliminarFicheroRuta(fichero)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same search and prefix check as for .direc, applied to the ".serie" companion; only the
    ''' first match is deleted.
    ''' </summary>
    Private Sub EliminarFicheroSerie(ByVal pathPendientesFecha As String, ByVal nombreFichero As String)

        Dim ficheros As String(), fichero As String

        ficheros = System.IO.Directory.GetFiles(pathPendientesFecha, nombreFichero & "_*.serie")
        For Each fichero In ficheros
            If Left(fichero, pathPendientesFecha.Length + nombreFichero.Length) = pathPendientesFecha & nombreFichero Then
                EliminarFicheroRuta(fichero)
                Exit Sub
            End If
        Next

    End Sub

#End Region

End Class
