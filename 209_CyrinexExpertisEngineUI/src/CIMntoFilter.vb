Imports Cyrinex.Expertis.Engine

''' <summary>
''' Filtro de las consultas de los formularios: recoge los criterios de la pantalla y descarta
''' los que no tienen valor (Nothing, DBNull o texto vacío), de modo que un control sin rellenar
''' no restringe la consulta. InnerFilter es el filtro del motor con los criterios añadidos.
''' </summary>
Public Class CIMntoFilter

    Private mInnerFilter As Filter

    Public Sub New()
        mInnerFilter = New Filter
    End Sub

    Public Sub New(ByVal innerFilter As Filter)
        If innerFilter Is Nothing Then innerFilter = New Filter
        mInnerFilter = innerFilter
    End Sub

    ''' <summary>Filtro del motor con los criterios añadidos.</summary>
    Public ReadOnly Property InnerFilter() As Filter
        Get
            Return mInnerFilter
        End Get
    End Property

    Private Shared Function HasValue(ByVal value As Object) As Boolean
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
        If TypeOf value Is String AndAlso CStr(value).Length = 0 Then Return False
        Return True
    End Function

    Public Sub Add(ByVal filterItem As IFilter)
        If Not filterItem Is Nothing Then mInnerFilter.Add(filterItem)
    End Sub

    Public Sub Add(ByVal fieldName As String, ByVal value As Object)
        If HasValue(value) Then mInnerFilter.Add(fieldName, value)
    End Sub

    Public Sub Add(ByVal fieldName As String, ByVal [operator] As FilterOperator, ByVal value As Object)
        If HasValue(value) Then mInnerFilter.Add(fieldName, [operator], value)
    End Sub

    ''' <summary>The operator may be left out (Add(field, , value, type)): Equal.</summary>
    Public Sub Add(ByVal fieldName As String, Optional ByVal [operator] As FilterOperator = FilterOperator.Equal, Optional ByVal value As Object = Nothing, Optional ByVal dataType As FilterType = FilterType.String)
        If HasValue(value) Then mInnerFilter.Add(fieldName, [operator], value, dataType)
    End Sub

    Public Sub Add(ByVal fieldName As String, ByVal [operator] As FilterOperator, ByVal value As Object, ByVal systemType As Type)
        If HasValue(value) Then mInnerFilter.Add(fieldName, [operator], value, systemType)
    End Sub

End Class
