Partial Public Class OfertaComercialCabecera

    Partial Public Class DataInsertarArticuloEnObra

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoObra As String, ByVal IDArticulo As String, ByVal DescArticulo As String, _
                       ByVal IDUdVenta As String, ByVal Cantidad As Double, ByVal Trabajos As DataTable, ByVal Materiales As DataTable, _
                       ByVal IDTrabajoPadre As Integer?, ByVal CodTrabajoPadre As String, ByVal QPrevTrabajo As Double?)
            Me.IDObra = IDObra
            Me.IDTipoObra = IDTipoObra
            Me.IDArticulo = IDArticulo
            Me.DescArticulo = DescArticulo
            Me.IDUdVenta = IDUdVenta
            Me.Cantidad = Cantidad
            Me.Trabajos = Trabajos
            Me.Materiales = Materiales
            Me.IDTrabajoPadre = IDTrabajoPadre
            Me.CodTrabajoPadre = CodTrabajoPadre
            Me.QPrevTrabajo = QPrevTrabajo
        End Sub

    End Class

    ''' <summary>
    ''' Adds an offer's article to the project being generated: a work (a row of Trabajos, under the
    ''' parent work when one is given, numbered after the works already there: 1, 2, ... or
    ''' "parent.1", "parent.2", ...) described as the article, for the expected quantity
    ''' (QPrevTrabajo, else the article's quantity) in its sale unit, and the article as that work's
    ''' material (a row of Materiales) with the quantity, and, from the offer line (RowDetalle), its
    ''' sale price, cost and discounts. The project's rules (ObraTrabajo, ObraMaterial) fill the
    ''' rest from the project's data (ContextObra). Nothing is saved here: the caller saves the
    ''' project with both tables.
    ''' </summary>
    <Task()> Public Shared Sub InsertarArticuloEnObra(ByVal data As DataInsertarArticuloEnObra, ByVal services As ServiceProvider)
        Dim oTrabajo As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
        Dim oMaterial As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraMaterial")
        Dim contexto As BusinessData = data.ContextObra
        If contexto Is Nothing Then contexto = New BusinessData

        ' The work.
        Dim hermanos As Integer = 0
        For Each dr As DataRow In data.Trabajos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If data.IDTrabajoPadre.HasValue Then
                If Nz(dr("IDTrabajoPadre"), -1) = data.IDTrabajoPadre.Value Then hermanos += 1
            ElseIf Length(dr("IDTrabajoPadre")) = 0 Then
                hermanos += 1
            End If
        Next
        Dim drT As DataRow = data.Trabajos.NewRow
        drT("IDTrabajo") = AdminData.GetAutoNumeric
        drT("IDObra") = data.IDObra
        If data.IDTrabajoPadre.HasValue Then
            drT("IDTrabajoPadre") = data.IDTrabajoPadre.Value
            drT("CodTrabajo") = data.CodTrabajoPadre & "." & (hermanos + 1)
        Else
            drT("CodTrabajo") = CStr(hermanos + 1)
        End If
        If data.Trabajos.Columns.Contains("IDTipoObra") AndAlso Length(data.IDTipoObra) > 0 Then drT("IDTipoObra") = data.IDTipoObra
        drT("DescTrabajo") = data.DescArticulo
        drT("IDUDMedida") = data.IDUdVenta
        oTrabajo.ApplyBusinessRule("QPrev", IIf(data.QPrevTrabajo.HasValue, data.QPrevTrabajo, data.Cantidad), drT, contexto)
        data.Trabajos.Rows.Add(drT)

        ' The article as the work's material.
        Dim drM As DataRow = data.Materiales.NewRow
        drM("IDLineaMaterial") = AdminData.GetAutoNumeric
        drM("IDObra") = data.IDObra
        drM("IDTrabajo") = drT("IDTrabajo")
        drM("CodTrabajo") = drT("CodTrabajo")
        oMaterial.ApplyBusinessRule("IDMaterial", data.IDArticulo, drM, contexto)
        drM("DescMaterial") = data.DescArticulo
        oMaterial.ApplyBusinessRule("QPrev", data.Cantidad, drM, contexto)
        If Not data.RowDetalle Is Nothing Then
            Dim cols As DataColumnCollection = data.RowDetalle.Table.Columns
            If cols.Contains("CosteUnitarioA") Then oMaterial.ApplyBusinessRule("PrecioPrevMatA", Nz(data.RowDetalle("CosteUnitarioA"), 0), drM, contexto)
            If cols.Contains("PrecioA") Then oMaterial.ApplyBusinessRule("PrecioVentaA", Nz(data.RowDetalle("PrecioA"), 0), drM, contexto)
            For i As Integer = 1 To 3
                If cols.Contains("Dto" & i) Then oMaterial.ApplyBusinessRule("DtoVenta" & i, Nz(data.RowDetalle("Dto" & i), 0), drM, contexto)
            Next
        End If
        data.Materiales.Rows.Add(drM)
    End Sub

End Class
