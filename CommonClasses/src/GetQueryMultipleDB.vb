''' <summary>
''' Client side of the queries that run a view over several of the user's databases (the screens'
''' "multi-company" check): the query itself is a task of the business layer.
''' </summary>
Public Class GetQueryMultipleDB

    ''' <summary>Name of the business task that runs the query.</summary>
    Public Const TareaConsulta As String = "GetQueryMultipleDB"

    ''' <summary>
    ''' Runs the query that data describes (a BEGetQueryMultipleDB.DataGetQueryMultipleDB: the view,
    ''' its filter, the filter of the databases and whether to go over all the user's databases)
    ''' through the task GetQueryMultipleDB of the business class that declares data's type, and
    ''' returns the rows (with the database of each row when over several).
    ''' </summary>
    Public Function Execute(ByVal data As Object) As DataTable
        If data Is Nothing Then Throw New ArgumentNullException("data")
        Dim Clase As Type = data.GetType().DeclaringType
        If Clase Is Nothing Then Clase = data.GetType()
        Return CType(New Engine.BE.DataEngine().ExecuteTask(Clase, TareaConsulta, data), DataTable)
    End Function

End Class
