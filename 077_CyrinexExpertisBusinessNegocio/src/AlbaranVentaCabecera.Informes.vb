Partial Public Class AlbaranVentaCabecera

    ''' <summary>
    ''' The reports of the sales notes' screen (program MALB, its xProgramReport rows): the Alias and
    ''' DescInforme of each, in their order. 005's BdgMntoInformeVendimia offers them in its Informe
    ''' column, whose value is the report's Alias.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosInformes(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtResult As New DataTable
        dtResult.Columns.Add("Alias", GetType(String))
        dtResult.Columns.Add("DescInforme", GetType(String))

        Dim dtPrograma As DataTable = New DataEngine().Filter("xProgram", New StringFilterItem("Alias", "MALB"), system:=True)
        If dtPrograma.Rows.Count > 0 Then
            Dim dtPrgInf As DataTable = New DataEngine().Filter("xProgramReport", New GuidFilterItem("IDPrograma", dtPrograma.Rows(0)("IDPrograma")), , "[Order]", system:=True)
            For Each drPrgInf As DataRow In dtPrgInf.Rows
                For Each drInf As DataRow In New DataEngine().Filter("xReport", New GuidFilterItem("IDInforme", drPrgInf("IDInforme")), system:=True).Rows
                    dtResult.Rows.Add(drInf("Alias"), drInf("DescInforme"))
                Next
            Next
        End If
        dtResult.AcceptChanges()
        Return dtResult
    End Function

End Class
