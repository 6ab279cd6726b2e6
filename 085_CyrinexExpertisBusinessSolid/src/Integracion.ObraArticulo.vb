Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class Integracion

    ''' <summary>
    ''' A project generated from an item (the root item of a Solid file, or the item chosen): the
    ''' project takes the item's code and description, and each component of the item's structure
    ''' becomes one of its works (the component's code and description, its quantity the planned
    ''' one). The new project's key, 0 when the item doesn't exist.
    ''' </summary>
    <Task()> Public Shared Function GenerarObraArticulo(ByVal IDArticulo As String, ByVal services As ServiceProvider) As Integer
        Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dtArticulo.Rows.Count = 0 Then Return 0

        Dim obra As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Dim dtObra As DataTable = obra.AddNewForm()
        Dim drObra As DataRow = dtObra.Rows(0)
        ' The item's code is the project's number: the counter of the user's centre doesn't renumber it.
        drObra("NObra") = IDArticulo
        drObra("IDContador") = DBNull.Value
        drObra("DescObra") = dtArticulo.Rows(0)("DescArticulo")
        If Length(drObra("FechaInicio")) = 0 Then drObra("FechaInicio") = Date.Today
        obra.Update(dtObra)
        Dim IDObra As Integer = CInt(dtObra.Rows(0)("IDObra"))

        Dim dtEstructura As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", IDArticulo), "IDComponente")
        If dtEstructura.Rows.Count > 0 Then
            Dim trabajo As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
            Dim dtTrabajos As DataTable = Nothing
            For Each drComponente As DataRow In dtEstructura.Rows
                Dim dt As DataTable = trabajo.AddNewForm()
                Dim dr As DataRow = dt.Rows(0)
                Dim dtComponente As DataTable = New Articulo().SelOnPrimaryKey(drComponente("IDComponente"))
                dr("IDObra") = IDObra
                dr("CodTrabajo") = drComponente("IDComponente")
                dr("DescTrabajo") = IIf(dtComponente.Rows.Count > 0, dtComponente.Rows(0)("DescArticulo"), drComponente("IDComponente"))
                dr("IDArticulo") = drComponente("IDComponente")
                dr("QPrev") = Nz(drComponente("Cantidad"), 1)
                dr("Estado") = 0
                If dtTrabajos Is Nothing Then dtTrabajos = dt Else dtTrabajos.ImportRow(dr)
            Next
            trabajo.Update(dtTrabajos)
        End If
        Return IDObra
    End Function

End Class
