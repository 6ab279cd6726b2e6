Partial Public Class AlbaranVentaBulto

    ''' <summary>The packages of a delivery note, by line and package number.</summary>
    Public Function SelOnIDAlbaran(ByVal IDAlbaran As Integer) As DataTable
        Return Filter(New NumberFilterItem("IDAlbaran", IDAlbaran), "IDLineaAlbaran, NEmbalaje")
    End Function

    ''' <summary>
    ''' A note's packing list to save: its packages (Bultos: IDLineaAlbaran, NEmbalaje, NContenedor, Cantidad, one
    ''' row a package) and the note lines they were made from.
    ''' </summary>
    <Serializable()> Public Class DataGuardarPackingList
        Public IDAlbaran As Integer
        Public Bultos As DataTable
        Public Lineas As DataTable

        Public Sub New(ByVal IDAlbaran As Integer, ByVal Bultos As DataTable, ByVal Lineas As DataTable)
            Me.IDAlbaran = IDAlbaran
            Me.Bultos = Bultos
            Me.Lineas = Lineas
        End Sub
    End Class

    ''' <summary>
    ''' Saves a note's packing list in place of the one it had: its packages are deleted and one row is
    ''' written for each package given (with no packages given, the note keeps none).
    ''' </summary>
    <Task()> Public Shared Sub GuardarPackingList(ByVal data As DataGuardarPackingList, ByVal services As ServiceProvider)
        Dim bulto As New AlbaranVentaBulto
        Dim dt As DataTable = bulto.SelOnIDAlbaran(data.IDAlbaran)
        For Each dr As DataRow In dt.Rows
            dr.Delete()
        Next
        If Not data.Bultos Is Nothing Then
            For Each b As DataRow In data.Bultos.Rows
                If b.RowState = DataRowState.Deleted Then Continue For
                Dim dr As DataRow = dt.NewRow
                dr("IDBulto") = AdminData.GetAutoNumeric
                dr("IDAlbaran") = data.IDAlbaran
                dr("IDLineaAlbaran") = b("IDLineaAlbaran")
                dr("NEmbalaje") = b("NEmbalaje")
                dr("NContenedor") = b("NContenedor")
                dr("Cantidad") = Nz(b("Cantidad"), 0)
                dt.Rows.Add(dr)
            Next
        End If
        BusinessHelper.UpdateTable(GetType(AlbaranVentaBulto).Name, dt)
    End Sub

End Class
