Partial Public Class Cobro

    Private Const cnVistaRiesgoAseguradoPlazo As String = "vCIRiesgoAseguradoPlazo"

    ''' <summary>What the insured risk by term query asks: the date of the calculation, the user's
    ''' filter, and the database to read when it is not the session's (multi-company).</summary>
    <Serializable()> _
    Public Class DataGetRiesgoAseguradoPlazo
        Public Fecha As Date
        Public Filtro As IFilter
        Public MultiEmpresa As Boolean
        Public IDBaseDatos As Object

        Public Sub New(ByVal Fecha As Date, ByVal Filtro As IFilter, ByVal MultiEmpresa As Boolean, ByVal IDBaseDatos As Object)
            Me.Fecha = Fecha
            Me.Filtro = Filtro
            Me.MultiEmpresa = MultiEmpresa
            Me.IDBaseDatos = IDBaseDatos
        End Sub
    End Class

    ''' <summary>
    ''' The collections of the customers that make their insured risk at a date
    ''' (vCIRiesgoAseguradoPlazo: each due with its customer, insurer and the dates of its invoice and
    ''' of its collection), under the filter the query composes from that date. With multi-company and
    ''' a database chosen, they are read from that database; each row names the company (database) it
    ''' comes from (Empresa).
    ''' </summary>
    <Task()> Public Shared Function GetRiesgoAseguradoPlazo(ByVal data As DataGetRiesgoAseguradoPlazo, ByVal services As ServiceProvider) As DataTable
        Dim actual As ConnectionInfo = AdminData.GetConnectionInfo()
        Dim otra As Boolean = data.MultiEmpresa AndAlso Length(data.IDBaseDatos) > 0
        Dim dt As DataTable
        If otra Then AdminData.SetCurrentConnection(New Guid(CStr(data.IDBaseDatos)))
        Try
            dt = AdminData.GetData(cnVistaRiesgoAseguradoPlazo, data.Filtro, Nothing, "IDCliente, FechaVencimiento")
            Dim empresa As String = If(otra, AdminData.GetConnectionInfo(New Guid(CStr(data.IDBaseDatos))).DataBase, actual.DataBase)
            If Not dt.Columns.Contains("Empresa") Then dt.Columns.Add("Empresa", GetType(String))
            For Each dr As DataRow In dt.Rows
                dr("Empresa") = empresa
            Next
        Finally
            If otra Then AdminData.SetCurrentConnection(actual.IDDataBase)
        End Try
        Return dt
    End Function

End Class
