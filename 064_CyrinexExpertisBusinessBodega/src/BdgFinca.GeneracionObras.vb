''' <summary>
''' The vineyards' projects of a campaign: each vineyard (tbBdgFinca) keeps its project of the campaign
''' in IDObraCampaña, a copy of a model project that names the vineyard (tbObraCabecera.IDFinca).
''' </summary>
Partial Public Class BdgFinca

    ''' <summary>The vineyards to give a campaign project (rows with IDFinca), the model project and the campaign's dates.</summary>
    <Serializable()> Public Class StGeneracionObrasCampaña
        Public Fincas As DataTable
        Public IDObra As Integer
        Public FechaDesde As Date
        Public FechaHasta As Date

        Public Sub New(ByVal Fincas As DataTable, ByVal IDObra As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.Fincas = Fincas
            Me.IDObra = IDObra
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub
    End Class

    ''' <summary>The numbers of the projects made, in the vineyards' order, and a text for each vineyard that got none.</summary>
    <Serializable()> Public Class StGeneracionObrasCampañaResult
        Public NObra As String()
        Public Errores As String()
    End Class

    ''' <summary>
    ''' For each vineyard: a copy of the model project (its works, without sub-works, numbered by the
    ''' model's counter, else the projects' default one) dated FechaDesde to FechaHasta, naming the
    ''' vineyard, becomes the vineyard's campaign project (IDObraCampaña, the earlier one replaced). A
    ''' vineyard whose copy fails keeps what it had and is named in Errores with the reason.
    ''' </summary>
    <Task()> Public Shared Function GeneracionObrasCampaña(ByVal data As StGeneracionObrasCampaña, ByVal services As ServiceProvider) As StGeneracionObrasCampañaResult
        Dim nObras As New List(Of String)
        Dim errores As New List(Of String)
        Dim fincas As New BdgFinca
        Dim obras As New Cyrinex.Expertis.Business.Obra.ObraCabecera
        Dim modelo As DataTable = obras.SelOnPrimaryKey(data.IDObra)
        For Each r As DataRow In data.Fincas.Rows
            Dim finca As DataTable = fincas.SelOnPrimaryKey(r("IDFinca"))
            If finca.Rows.Count = 0 Then Continue For
            AdminData.BeginTx()
            Try
                If modelo.Rows.Count = 0 Then ApplicationService.GenerateError("No existe la obra modelo |.", data.IDObra)
                Dim copia As New Cyrinex.Expertis.Business.Obra.dataCopiaObra(data.IDObra)
                copia.ConfiguracionCopia = New Cyrinex.Expertis.Business.Obra.dataConfigCopiaObra
                copia.ConfiguracionCopia.CopiarSubTrabajos = False
                copia.ConfiguracionCopia.IDContador = modelo.Rows(0)("IDContador") & String.Empty
                Dim res As Cyrinex.Expertis.Business.Obra.ResultadoCopiaObra = ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Obra.dataCopiaObra, Cyrinex.Expertis.Business.Obra.ResultadoCopiaObra)(AddressOf Cyrinex.Expertis.Business.Obra.ObraCabecera.CopiarObra, copia, services)
                Dim obra As DataTable = obras.SelOnPrimaryKey(res.IDObra)
                obra.Rows(0)("FechaInicio") = data.FechaDesde
                obra.Rows(0)("FechaFin") = data.FechaHasta
                obra.Rows(0)("IDFinca") = finca.Rows(0)("IDFinca")
                obras.Update(obra)
                finca.Rows(0)("IDObraCampaña") = res.IDObra
                fincas.Update(finca)
                AdminData.CommitTx(True)
                nObras.Add(res.NObra)
            Catch ex As Exception
                AdminData.RollBackTx()
                errores.Add(finca.Rows(0)("CFinca") & ": " & ex.Message)
            End Try
        Next
        Dim result As New StGeneracionObrasCampañaResult
        result.NObra = nObras.ToArray
        result.Errores = errores.ToArray
        Return result
    End Function

End Class
