' Business entity for the file models stored in tbFicherosModelo, run through the task pipeline of
' the inherited BusinessHelper. The overridden Register methods first keep the base tasks and then
' add their own shared tasks, each receiving the affected DataRow. Deleting a model removes the
' rows in tbFicherosModeloDeclaracion and tbFicherosModeloDetalle whose IDTipoFichero equals its
' IDModelo. Validation checks required fields and key uniqueness, and updating a model copies its
' output settings onto its detail rows. The shared Obtener functions return lookup tables of
' reports and of VAT declaration year and number pairs. Option Compare Text makes string
' comparisons such as the key check below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL


Public Class FicherosModelo
    Inherits Expertis.Engine.BE.BusinessHelper

    ' *********************************************************************************
    ' Nombre: FicherosModelo
    ' Descripción: Gestión de modelos de Ficheros
    ' *********************************************************************************
    Private Const cnEntidad As String = "tbFicherosModelo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' Both dependent tables are cleared by row tasks added after the base delete tasks, each
        ' keyed on the model's IDModelo.
        deleteProcess.AddTask(Of DataRow)(AddressOf DeleteHistorial)
        deleteProcess.AddTask(Of DataRow)(AddressOf DeletePlantilla)
    End Sub

    <Task()> Public Shared Sub DeleteHistorial(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim strSql As String
        strSql = "DELETE FROM tbFicherosModeloDeclaracion "
        ' Appending String.Empty turns the field into a string, and single quotes are doubled so a
        ' key such as A'1 becomes the literal 'A''1'.
        strSql = strSql & "WHERE IDTipoFichero = '" & Replace(data("IDModelo") & String.Empty, "'", "''") & "'"
        AdminData.Execute(strSql, ExecuteCommand.ExecuteNonQuery, False)
    End Sub

    <Task()> Public Shared Sub DeletePlantilla(ByVal Data As DataRow, ByVal services As ServiceProvider)
        Dim strSql As String
        strSql = "DELETE FROM tbFicherosModeloDetalle "
        strSql = strSql & "WHERE IDTipoFichero = '" & Replace(Data("IDModelo") & String.Empty, "'", "''") & "'"
        AdminData.Execute(strSql, ExecuteCommand.ExecuteNonQuery, False)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub

    <Task()> Public Shared Sub ValidarObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDModelo")) = 0 Then
            ApplicationService.GenerateError("El Número de Modelo es Obligatorio.")
        End If

        If Length(data("DescModelo")) = 0 Then
            ApplicationService.GenerateError("La Descripción del Modelo es Obligatoria.")
        End If

        ' A model must be flagged for reading, for generation, or both.
        If Not data("LecturaFichero") AndAlso Not data("GenerarFichero") Then
            ApplicationService.GenerateError("Debe seleccionar Lectura o Generación " & _
            "para los Modelos de Declaración.|Por favor, revise los datos.", vbCrLf)
        End If

        ' Periodicity is demanded only when generation is set; a read-only model may leave all
        ' three periods unset.
        If data("GenerarFichero") AndAlso Not data("Trimestral") AndAlso Not data("Mensual") AndAlso Not data("Anual") Then
            ApplicationService.GenerateError("Debe seleccionar un Tipo de Periodicidad " & _
            "para los Modelos de Declaración (Mensual, Trimestral o Anual).|Por favor, revise los datos.", vbCrLf)
        End If

        If Length(data("TipoSalida")) = 0 Then
            ApplicationService.GenerateError("Es obligatorio seleccionar un tipo de salida para el fichero.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim intValidar As Integer
        Dim dtRes As DataTable

        ' Added rows are always checked, modified rows only when the key changed; under Option
        ' Compare Text a change from m303 to M303 counts as unchanged, so no lookup runs.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso data("IDModelo") <> data("IDModelo", DataRowVersion.Original)) Then
            intValidar = 1
        Else
            intValidar = 0
        End If

        If intValidar <> 0 Then
            ' Any row already stored under the new key means another model owns it, because an
            ' added or renamed row is not yet saved under that key.
            dtRes = New FicherosModelo().SelOnPrimaryKey(data("IDModelo"))

            If dtRes.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Número de Modelo introducido ya existe en la base de datos")
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ActualizarModeloFichero)
    End Sub

    <Task()> Public Shared Sub ActualizarModeloFichero(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only edits of existing models are pushed down; added rows skip this task.
        If data.RowState = DataRowState.Modified Then
            Dim objModeloDetalle As New FicherosModeloDetalle
            Dim flrFiltro As New Filter
            Dim dtDetalle As DataTable
            Dim strRutaPrograma As String

            flrFiltro.Add("IDTipoFichero", FilterOperator.Equal, data("IDModelo"))
            dtDetalle = objModeloDetalle.Filter(flrFiltro, Nothing, Nothing)

            If dtDetalle.Rows.Count > 0 Then
                strRutaPrograma = String.Empty
                ' When the model does not generate a file, the detail rows get the print program
                ' path; otherwise the path stays empty and the loop keeps each row's existing
                ' RutaPrograma.
                If Not data("GenerarFichero") Then
                    strRutaPrograma = ProcessServer.ExecuteTask(Of Object, String)(AddressOf FicherosModeloDetalle.FicheroRutaProgramaImpresion, Nothing, services)
                End If

                For Each dr As DataRow In dtDetalle.Rows
                    dr("GenerarFichero") = data("GenerarFichero")
                    dr("Impresion") = data("Impresion")
                    dr("TipoSalida") = data("TipoSalida")
                    If Length(strRutaPrograma) Then
                        dr("RutaPrograma") = strRutaPrograma
                    End If
                Next

                ' All changed detail rows are saved in a single Update call after the loop.
                objModeloDetalle.Update(dtDetalle)

            End If
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarDatosEntidad(ByVal DtEnt As DataTable, _
    ByVal services As ServiceProvider)
        ' Saves the caller's table directly through the inherited UpdateTable.
        UpdateTable(DtEnt)
    End Sub

    ''' <summary>
    ''' The data argument is unused; the result holds only the Alias and DescInforme columns copied
    ''' from xReport.
    ''' </summary>
    <Task()> Public Shared Function ObtenerInformes(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtResult As DataTable
        Dim dtInformes As DataTable
        Dim drInf As DataRow
        Dim drDev As DataRow

        dtResult = New DataTable()
        dtResult.Columns.Add("Alias", GetType(String))
        dtResult.Columns.Add("DescInforme", GetType(String))

        dtInformes = (New DataEngine()).Filter("xReport", "", "", "", False, True)

        For Each drInf In dtInformes.Select()
            drDev = dtResult.NewRow()
            drDev("Alias") = drInf("Alias")
            drDev("DescInforme") = drInf("DescInforme")
            dtResult.Rows.Add(drDev)
        Next

        ' Accepting changes leaves every copied row Unchanged, so the table reads as plain lookup
        ' data rather than pending inserts.
        dtResult.AcceptChanges()

        Return dtResult

    End Function

    <Task()> Public Shared Function ObtenerDatosDeclaracionIVACompra(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim strSQL As String
        Dim dtTemp As DataTable

        ' Rows with at least one of year or number filled are kept, and GROUP BY reduces them to
        ' distinct pairs sorted by year, then number.
        strSQL = "SELECT AñoDeclaracionIVA, NDeclaracionIVA FROM vCtlCIIVACompra " & _
                 "WHERE NDeclaracionIVA IS NOT NULL OR AñoDeclaracionIVA IS NOT NULL " & _
                 "GROUP BY AñoDeclaracionIVA, NDeclaracionIVA ORDER BY AñoDeclaracionIVA, NDeclaracionIVA"

        dtTemp = AdminData.GetData(strSQL, False)

        Return dtTemp

    End Function

    <Task()> Public Shared Function ObtenerDatosIVAVenta(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim strSQL As String
        Dim dtTemp As DataTable

        ' Same selection as the purchase query, on the sales view, with the null test written as
        ' NOT ... IS NULL.
        strSQL = "SELECT AñoDeclaracionIVA, NDeclaracionIVA FROM vCtlCIIVAVenta " & _
                 "WHERE NOT NDeclaracionIVA IS NULL OR NOT AñoDeclaracionIVA IS NULL " & _
                 "GROUP BY AñoDeclaracionIVA, NDeclaracionIVA ORDER BY AñoDeclaracionIVA, NDeclaracionIVA"

        dtTemp = AdminData.GetData(strSQL, False)

        Return dtTemp

    End Function

End Class
