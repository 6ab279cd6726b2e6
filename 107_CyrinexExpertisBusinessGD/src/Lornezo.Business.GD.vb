' Business entities for documents on the Expertis engine, plus a serializable payload that carries
' a document's bytes with a destination and a read-only flag. Each helper binds to its table
' through the base constructor. The document-entity helper links a document to an entity through
' up to five field/value pairs that must be filled in order. Changing a field clears everything
' after it, and a value or a later field is rejected while its predecessor is empty. The relation
' helper keeps links symmetric: validation rejects a repeated pair, and update saves the reversed
' row when it is missing.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Classes

#Region " AddDocumentoServidorData "

''' <summary>
''' Behaviourless payload with public fields; marking it Serializable lets instances be serialized
''' as a whole.
''' </summary>
<Serializable()> Public Class AddDocumentoServidorData
    Public URLDestino As String
    Public Documento() As Byte
    Public SoloLectura As Boolean
End Class
#End Region

#Region " DcmDocumentoEntidad "

''' <summary>
''' Links a document to an entity by up to five Campo/Valor pairs on tbDcmDocumentoEntidad.
''' </summary>
Public Class DcmDocumentoEntidad
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbDcmDocumentoEntidad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Each column is mapped to the rule that runs when that column changes. Entidad and the five
    ''' Campo columns cascade clears, while the Valor columns only check their own field.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oRules As New BusinessRules

        oRules.Add("Entidad", AddressOf CambioEntidad)
        oRules.Add("Campo1", AddressOf CambioCampo1)
        oRules.Add("Valor1", AddressOf CambioValor1)
        oRules.Add("Campo2", AddressOf CambioCampo2)
        oRules.Add("Valor2", AddressOf CambioValor2)
        oRules.Add("Campo3", AddressOf CambioCampo3)
        oRules.Add("Valor3", AddressOf CambioValor3)
        oRules.Add("Campo4", AddressOf CambioCampo4)
        oRules.Add("Valor4", AddressOf CambioValor4)
        oRules.Add("Campo5", AddressOf CambioCampo5)
        oRules.Add("Valor5", AddressOf CambioValor5)
        Return oRules
    End Function

    <Task()> Public Shared Sub CambioEntidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Nothing is cleared unless the new value really differs. Option Compare Text makes a
        ' string comparison ignore case, so changing "abc" to "ABC" keeps all five fields.
        If data.Current("Entidad") <> data.Value Then
            data.Current("Campo1") = DBNull.Value
            data.Current("Campo2") = DBNull.Value
            data.Current("Campo3") = DBNull.Value
            data.Current("Campo4") = DBNull.Value
            data.Current("Campo5") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub CambioCampo1(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' A non-empty Campo1 needs an Entidad, otherwise an error is raised and nothing is
        ' cleared. Any accepted change, including blanking the field, clears every column from
        ' Valor1 through Valor5.
        If Length(data.Value) > 0 AndAlso Length(data.Current("Entidad")) = 0 Then
            ApplicationService.GenerateError("Primero debe de introducir la Entidad.")
        Else
            data.Current("Valor1") = DBNull.Value
            data.Current("Campo2") = DBNull.Value
            data.Current("Valor2") = DBNull.Value
            data.Current("Campo3") = DBNull.Value
            data.Current("Valor3") = DBNull.Value
            data.Current("Campo4") = DBNull.Value
            data.Current("Valor4") = DBNull.Value
            data.Current("Campo5") = DBNull.Value
            data.Current("Valor5") = DBNull.Value
        End If
    End Sub
    ''' <summary>
    ''' Value rules clear nothing; they only require their own field to be filled first.
    ''' </summary>
    <Task()> Public Shared Sub CambioValor1(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo1")) = 0 Then
            ApplicationService.GenerateError("Primero hay que rellenar Campo 1.")
        End If
    End Sub

    ''' <summary>
    ''' The predecessor checked is Campo1, not Valor1. For example, with pairs 1 to 3 filled,
    ''' changing Campo2 keeps Campo1 and Valor1 but clears Valor2 and everything after it.
    ''' </summary>
    <Task()> Public Shared Sub CambioCampo2(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo1")) = 0 Then
            ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
        Else
            data.Current("Valor2") = DBNull.Value
            data.Current("Campo3") = DBNull.Value
            data.Current("Valor3") = DBNull.Value
            data.Current("Campo4") = DBNull.Value
            data.Current("Valor4") = DBNull.Value
            data.Current("Campo5") = DBNull.Value
            data.Current("Valor5") = DBNull.Value
        End If
    End Sub
    <Task()> Public Shared Sub CambioValor2(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo2")) = 0 Then
            ApplicationService.GenerateError("Primero hay que rellenar Campo 2.")
        End If
    End Sub

    <Task()> Public Shared Sub CambioCampo3(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo2")) = 0 Then
            ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
        Else
            data.Current("Valor3") = DBNull.Value
            data.Current("Campo4") = DBNull.Value
            data.Current("Valor4") = DBNull.Value
            data.Current("Campo5") = DBNull.Value
            data.Current("Valor5") = DBNull.Value
        End If
    End Sub
    <Task()> Public Shared Sub CambioValor3(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo3")) = 0 Then
            ApplicationService.GenerateError("Primero hay que rellenar Campo 3.")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern one step on: Campo3 must be filled, and a change clears Valor4, Campo5 and
    ''' Valor5.
    ''' </summary>
    <Task()> Public Shared Sub CambioCampo4(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo3")) = 0 Then
            ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
        Else
            data.Current("Valor4") = DBNull.Value
            data.Current("Campo5") = DBNull.Value
            data.Current("Valor5") = DBNull.Value
        End If
    End Sub
    <Task()> Public Shared Sub CambioValor4(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo4")) = 0 Then
            ApplicationService.GenerateError("Primero hay que rellenar Campo 4.")
        End If
    End Sub

    ''' <summary>
    ''' As the last field, it clears only its own value, Valor5.
    ''' </summary>
    <Task()> Public Shared Sub CambioCampo5(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo4")) = 0 Then
            ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
        Else
            data.Current("Valor5") = DBNull.Value
        End If
    End Sub
    ''' <summary>
    ''' Same check for the last pair: a value is refused while Campo5 is empty.
    ''' </summary>
    <Task()> Public Shared Sub CambioValor5(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 AndAlso Length(data.Current("Campo5")) = 0 Then
            ApplicationService.GenerateError("Primero hay que rellenar Campo 5.")
        End If
    End Sub

    ''' <summary>
    ''' Adds ID assignment to the base update tasks.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutoNumerico)
    End Sub

    <Task()> Public Shared Sub AsignarAutoNumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows without an ID get one, so caller-supplied IDs and existing rows keep
        ' theirs.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDDocEntidad")) = 0 Then
            data("IDDocEntidad") = AdminData.GetAutoNumeric()
        End If
    End Sub

End Class
#End Region

#Region " DcmDocumentoPropiedadValor "
''' <summary>
''' Bare helper for tbDcmDocumentoPropiedadValor with no extra rules or tasks.
''' </summary>
Public Class DcmDocumentoPropiedadValor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbDcmDocumentoPropiedadValor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
#End Region

#Region "  DcmDocumentoRelacion"
''' <summary>
''' Relates two documents on tbDcmDocumentoRelacion through IDDocumento and IDDocumento2.
''' </summary>
Public Class DcmDocumentoRelacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbDcmDocumentoRelacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDocumentoRelacionado)
    End Sub

    <Task()> Public Shared Sub ValidarDocumentoRelacionado(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, so editing an existing relation never trips the duplicate
        ' error.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim objFilter As New Filter
            Dim obj As New DcmDocumentoRelacion

            ' The match is directional: adding (A, B) is refused when a row with IDDocumento A and
            ' IDDocumento2 B exists. Because the update step stores the reversed row as well,
            ' adding (B, A) afterwards is refused too.
            objFilter.Add("IDDocumento", data("IdDocumento"))
            objFilter.Add("IDDocumento2", data("IDDocumento2"))

            dt = obj.Filter(objFilter)

            ' A Nothing result is treated as no match.
            If Not dt Is Nothing Then

                If dt.Rows.Count <> 0 Then
                    ApplicationService.GenerateError("No se pueden combinar dos veces los mismos Documentos.")
                End If
            End If
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' The ID is assigned before the mirror step runs.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutoNumerico)
        updateProcess.AddTask(Of DataRow)(AddressOf ExisteDocumentoEnDocumentoRelacionado)
    End Sub

    <Task()> Public Shared Sub AsignarAutoNumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaDocumentoRelacion")) = 0 Then
            data("IDLineaDocumentoRelacion") = AdminData.GetAutoNumeric()
        End If
    End Sub

    ''' <summary>
    ''' Runs for every updated row, not only added ones. When no mirrored row exists yet, one
    ''' with the two document IDs swapped is saved, so the link can be reached from either
    ''' document.
    ''' </summary>
    <Task()> Public Shared Sub ExisteDocumentoEnDocumentoRelacionado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dt As DataTable
        Dim objFilter As New Filter
        Dim obj As New DcmDocumentoRelacion

        ' Looks for the reversed pair. For example, saving IDDocumento 10 with IDDocumento2 20
        ' looks for the row 20 to 10.
        objFilter.Add("IDDocumento", data("IDDocumento2"))
        objFilter.Add("IDDocumento2", data("IDDocumento"))
        dt = obj.Filter(objFilter)

        ' When the reversed pair is absent, a fresh row from AddNewForm gets its own autonumber
        ' and the swapped IDs, and is saved immediately through UpdateTable, separately from the
        ' row being updated.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            dt = obj.AddNewForm
            dt.Rows(0)("IDLineaDocumentoRelacion") = AdminData.GetAutoNumeric()
            dt.Rows(0)("IdDocumento") = data("IDDocumento2")
            dt.Rows(0)("IDDocumento2") = data("IDDocumento")
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub
End Class
#End Region
