' Business rules for tbDcmPropiedad property rows. New rows get a default counter. Validation
' requires a description and a document type. On update, each added row takes its IDPropiedad from
' a counter and is checked for duplicates, and then its URL and Categoria sequence numbers are
' renumbered against the other properties of the same document type. The update tasks run in the
' order they are registered, so the ID exists before the sequence tasks use it to leave the row's
' own record out of their queries. Shared query tasks take small serializable parameter classes
' and read from views or from the entity table.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class DcmPropiedad
    Inherits BusinessHelper
    ''' <summary>
    ''' Table name passed to the base helper; SelOnPrimaryKey and Filter on instances of this class
    ''' query it.
    ''' </summary>
    Private Const cnEntidad As String = "tbDcmPropiedad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#Region "AddNew"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub
    ''' <summary>
    ''' Runs when a row is created and delegates to AsignarContadorPredeterminado, which the update
    ''' path also calls for rows that reach it without an ID or counter.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
    End Sub

    ''' <summary>
    ''' Wraps the row in a counter request for entity DcmPropiedad and field IDPropiedad, and lets
    ''' Contador.LoadDefaultCounterValue work on that row.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim BoCont As New Contador
        Dim DatosCont As New Contador.DatosDefaultCounterValue
        DatosCont.row = data
        DatosCont.EntityName = "DcmPropiedad"
        DatosCont.FieldName = "IDPropiedad"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosCont, services)
    End Sub
#End Region
#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    ''' <summary>
    ''' Each check raises its own error when the field is null or empty, as measured by Length.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("DescPropiedad")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If
        If Length(data("IDTipoDocumento")) = 0 Then
            ApplicationService.GenerateError("El Tipo de Documento es un dato obligatorio.")
        End If
    End Sub
#End Region
#Region "Update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' AsignarValorDesdeContador must stay first, because both sequence tasks use IDPropiedad
        ' to exclude this property from their queries.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValorDesdeContador)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarSecuenciaURL)
        updateProcess.AddTask(Of DataRow)(AddressOf TratarSecuenciaCategoria)
    End Sub
    ''' <summary>
    ''' Acts on added rows only. When neither an ID nor a counter is set, the default counter is
    ''' loaded first. A counter that is set then supplies the ID, replacing any typed value.
    ''' Finally, the ID must be present and not already stored, or an error is raised.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValorDesdeContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDPropiedad")) = 0 AndAlso Length(data("IDContador")) = 0 Then
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
            End If
            If Length(data("IDContador")) > 0 Then
                data("IDPropiedad") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
            End If
            If Length(data("IDPropiedad")) > 0 Then
                Dim BoPropiedad As New DcmPropiedad
                ' A primary-key lookup of the new ID; any returned row means that ID is already
                ' taken.
                Dim DtPropiedad As DataTable = BoPropiedad.SelOnPrimaryKey(data("IDPropiedad"))
                If Not IsNothing(DtPropiedad) AndAlso DtPropiedad.Rows.Count > 0 Then
                    ApplicationService.GenerateError("La Propiedad | ya existe.", data("IDPropiedad"))
                End If
            Else
                ApplicationService.GenerateError("La Propiedad es un dato obligatorio.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the new URL and the original URL to TratarSecuencias, using -1 for null; added rows
    ''' always pass -1 as the old value. A positive result is written back and 0 or less stores
    ''' DBNull.
    ''' </summary>
    <Task()> Public Shared Sub TratarSecuenciaURL(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            Dim OldFiltro As String = -1
            If data.RowState = DataRowState.Modified Then
                OldFiltro = Nz(data("URL", DataRowVersion.Original), -1)
            End If
            Dim dNewSecuencia As Integer
            Dim BoPropiedad As New DcmPropiedad
            dNewSecuencia = BoPropiedad.TratarSecuencias(data("IDPropiedad"), data("IDTipoDocumento"), "URL", Nz(data("URL"), -1), OldFiltro)
            data("URL") = IIf(dNewSecuencia > 0, dNewSecuencia, DBNull.Value)

        End If
    End Sub
    ''' <summary>
    ''' Same steps as TratarSecuenciaURL, applied to the Categoria column.
    ''' </summary>
    <Task()> Public Shared Sub TratarSecuenciaCategoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            Dim OldFiltro As String = -1
            If data.RowState = DataRowState.Modified Then
                OldFiltro = Nz(data("Categoria", DataRowVersion.Original), -1)
            End If
            Dim dNewSecuencia As Integer
            Dim BoPropiedad As New DcmPropiedad
            dNewSecuencia = BoPropiedad.TratarSecuencias(data("IDPropiedad"), data("IDTipoDocumento"), "Categoria", Nz(data("Categoria"), -1), OldFiltro)
            data("Categoria") = IIf(dNewSecuencia > 0, dNewSecuencia, DBNull.Value)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the new sequence value, where -1 means null. If both values are -1, no branch runs
    ''' and 0 is returned, which callers store as null. An old value of 1 with a new value keeps 1.
    ''' An old value of 1 that is cleared shifts the other rows down and also ends with 0. Any other
    ''' old value returns RecalcularSecuencia's result. Only a new value on a row that had none
    ''' reaches the last branch, which ignores Value and returns the next free number.
    ''' </summary>
    Private Function TratarSecuencias(ByVal IDPropiedad As Integer, ByVal IDTipoDocumento As Integer, ByVal Field As String, ByVal Value As Integer, ByVal OldValue As Integer) As Integer
        If OldValue <> -1 Or Value <> -1 Then
            If OldValue = 1 And Value <> -1 Then
                'no hacemos nada
                Return OldValue
            ElseIf OldValue = 1 And Value = -1 Then 'Se renombra la secuencia primaria, buscamos la siguiente prioridad
                RecalcularSecuencia(IDPropiedad, IDTipoDocumento, Field, Value, OldValue)
            ElseIf OldValue <> -1 Or Value = -1 Then 'Secuencia Insertada, ordenada o eliminada, buscamos el siguiente libre
                Return RecalcularSecuencia(IDPropiedad, IDTipoDocumento, Field, Value, OldValue)
            Else
                'buscamos cual es la siguiente secuencia disponible
                Dim Dt As DataTable
                Dim BoPropiedad As New DcmPropiedad
                Dim Flt As New Filter
                Flt.Add(New NumberFilterItem("IDPropiedad", FilterOperator.NotEqual, IDPropiedad))
                Flt.Add(New NumberFilterItem("IDTipoDocumento", IDTipoDocumento))
                ' Descending order puts the highest value first: other properties holding 1, 2 and
                ' 3 give 4, while a null top value or no other rows give 1.
                Dim SortExpr As String = Field & " DESC"
                Dt = BoPropiedad.Filter(Flt, SortExpr)
                If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                    Return Nz(Dt.Rows(0).Item(Field), 0) + 1
                Else
                    Return 1
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Closes the gap left by OldValue. Every other property of the document type whose Field is
    ''' above OldValue is decremented and saved, and -1 is returned so the caller clears this row's
    ''' field; for example, old 2 with others at 3 and 4 leaves them at 2 and 3. When nothing is
    ''' above, it returns -1 if the value was cleared and OldValue otherwise. A Nothing table also
    ''' returns OldValue.
    ''' </summary>
    Private Function RecalcularSecuencia(ByVal IDPropiedad As Integer, ByVal IDTipoDocumento As Integer, ByVal Field As String, ByVal Value As Integer, ByVal OldValue As Integer) As Integer
        Dim NewPrioridad As Integer = -1
        'Buscamos los datos que tienen mas prioridad
        Dim Flt As New Filter
        Flt.Add(New NumberFilterItem("IDPropiedad", FilterOperator.NotEqual, IDPropiedad))
        Flt.Add(New NumberFilterItem("IDTipoDocumento", IDTipoDocumento))
        Flt.Add(Field, FilterOperator.GreaterThan, OldValue)
        Flt.Add(New IsNullFilterItem(Field, False))
        Dim SortExpr As String = Field & " ASC"
        Dim Dt As DataTable = Filter(Flt, SortExpr)
        If Not Dt Is Nothing Then
            If Dt.Rows.Count > 0 Then
                For Each dr As DataRow In Dt.Rows
                    dr.Item(Field) = dr.Item(Field) - 1
                Next
                BusinessHelper.UpdateTable(Dt)
            Else
                NewPrioridad = IIf(Value = -1, Value, OldValue)
            End If
        Else
            NewPrioridad = OldValue
        End If
        Return NewPrioridad
    End Function
#End Region
#Region "Consultas"
    ''' <summary>
    ''' Serializable parameter carrier for GetValorPropiedadMadre, identifying one document and one
    ''' property.
    ''' </summary>
    <Serializable()> _
    Public Class DataValorPropiedadMadre
        Public IDDocumento As Integer
        Public IDPropiedad As Integer
        Sub New()
        End Sub
        Sub New(ByVal IDDocumento As Integer, ByVal IDPropiedad As Integer)
            Me.IDDocumento = IDDocumento
            Me.IDPropiedad = IDPropiedad
        End Sub
    End Class
    ''' <summary>
    ''' Reads the value one document holds for one property from view vFrmMntoDocumentosPropiedades.
    ''' When no row or an empty value is found, the function ends without Return and yields Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetValorPropiedadMadre(ByVal data As DataValorPropiedadMadre, ByVal services As ServiceProvider) As String
        Dim Flt As New Filter
        Flt.Add("IDDocumento", FilterOperator.Equal, data.IDDocumento)
        Flt.Add("IdPropiedad", FilterOperator.Equal, data.IDPropiedad)
        Dim Dt As DataTable = New BE.DataEngine().Filter("vFrmMntoDocumentosPropiedades", Flt)
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 AndAlso Length(Dt.Rows(0).Item("valor")) > 0 Then
            Return Dt.Rows(0).Item("valor")
        End If
    End Function

    ''' <summary>
    ''' Serializable parameter carrier for GetValoresPropiedad.
    ''' </summary>
    <Serializable()> _
    Public Class DataValoresPropiedad
        Public IDPropiedad As Integer
        Public ValorMadre As String
        Sub New()
        End Sub
        Sub New(ByVal IDPropiedad As Integer, ByVal ValorMadre As String)
            Me.IDPropiedad = IDPropiedad
            Me.ValorMadre = ValorMadre
        End Sub
    End Class
    ''' <summary>
    ''' Lists rows of view vMntoPropiedadValor for a property and a given ValorMadre. An empty
    ''' ValorMadre skips the query and yields Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetValoresPropiedad(ByVal data As DataValoresPropiedad, ByVal services As ServiceProvider) As DataTable
        If Length(data.ValorMadre) > 0 Then
            Dim Flt As New Filter
            Flt.Add("IDPropiedad", data.IDPropiedad)
            Flt.Add("ValorMadre", data.ValorMadre)
            Return New BE.DataEngine().Filter("vMntoPropiedadValor", Flt)
        End If
    End Function


    <Serializable()> _
    Public Class DataPropiedadMadre
        Public IDPropiedad As Integer
        Public IDTipoDocumento As Integer
        Sub New()
        End Sub
        Sub New(ByVal IDPropiedad As Integer, ByVal IDTipoDocumento As Integer)
            Me.IDPropiedad = IDPropiedad
            Me.IDTipoDocumento = IDTipoDocumento
        End Sub
    End Class
    ''' <summary>
    ''' Returns every other property of the same document type; the requested property is excluded
    ''' by its ID.
    ''' </summary>
    <Task()> Public Shared Function GetPropiedadMadre(ByVal data As DataPropiedadMadre, ByVal services As ServiceProvider) As DataTable
        Dim Flt As New Filter
        Flt.Add("IDTipoDocumento", data.IDTipoDocumento)
        Flt.Add("IDPropiedad", FilterOperator.NotEqual, data.IDPropiedad)
        Dim propiedad As New DcmPropiedad
        Return propiedad.Filter(Flt)
    End Function

    <Serializable()> _
    Public Class DataMaxURL
        Public IDPropiedad As Integer
        Public IDTipoDocumento As Integer
        Sub New()
        End Sub
        Sub New(ByVal IDPropiedad As Integer, ByVal IDTipoDocumento As Integer)
            Me.IDPropiedad = IDPropiedad
            Me.IDTipoDocumento = IDTipoDocumento

        End Sub
    End Class
    ''' <summary>
    ''' Next URL sequence: the largest URL among the other properties of the document type plus one,
    ''' so a maximum of 5 gives 6 and a null maximum gives 1. Non-positive IDs, or no row, end
    ''' without Return and give 0.
    ''' </summary>
    <Task()> Public Shared Function GetMaxURL(ByVal data As DataMaxURL, ByVal services As ServiceProvider) As Integer
        If data.IDPropiedad > 0 And data.IDTipoDocumento > 0 Then
            Dim Dt As DataTable
            Dim BoPropiedad As New DcmPropiedad
            Dim Flt As New Filter
            Flt.Add(New NumberFilterItem("IDPropiedad", FilterOperator.NotEqual, data.IDPropiedad))
            Flt.Add(New NumberFilterItem("IDTipoDocumento", data.IDTipoDocumento))
            Dt = BoPropiedad.Filter(Flt, , "MAX(URL) AS URL")
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                Return Nz(Dt.Rows(0).Item("URL"), 0) + 1
            End If
        End If
    End Function
#End Region
End Class
