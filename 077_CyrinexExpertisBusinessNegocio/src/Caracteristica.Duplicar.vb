' A copy of a characteristic under a new code (017 Configurador: MntoCaracteristicaConfig's
' "Duplicar Característica"): the characteristic with its values and its variables.

Partial Public Class Caracteristica

    <Serializable()> _
    Public Class DatosDuplicarCarac
        Public IDCaracteristicaOrigen As String
        Public IDCaracteristicaDestino As String
        Public DescCaracteristicaDestino As String
    End Class

    <Task()> Public Shared Sub DuplicarCaracteristica(ByVal data As DatosDuplicarCarac, ByVal services As ServiceProvider)
        Dim c As New Caracteristica
        Dim dtOrigen As DataTable = c.SelOnPrimaryKey(data.IDCaracteristicaOrigen)
        If dtOrigen Is Nothing OrElse dtOrigen.Rows.Count = 0 Then
            ApplicationService.GenerateError("La Característica | no existe.", Quoted(data.IDCaracteristicaOrigen))
        End If
        If Length(data.IDCaracteristicaDestino) = 0 Then ApplicationService.GenerateError("La Característica es un dato obligatorio.")
        Dim dtExiste As DataTable = c.SelOnPrimaryKey(data.IDCaracteristicaDestino)
        If dtExiste IsNot Nothing AndAlso dtExiste.Rows.Count > 0 Then
            ApplicationService.GenerateError("La Característica | ya existe.", Quoted(data.IDCaracteristicaDestino))
        End If

        Dim dtNueva As DataTable = c.AddNewForm()
        dtNueva.Rows(0).ItemArray = dtOrigen.Rows(0).ItemArray
        dtNueva.Rows(0)("IDCaracteristica") = data.IDCaracteristicaDestino
        dtNueva.Rows(0)("DescCaracteristica") = data.DescCaracteristicaDestino
        c.Update(dtNueva)

        Dim f As New StringFilterItem("IDCaracteristica", data.IDCaracteristicaOrigen)
        CopiarLineas(New CaracteristicaValor, f, data.IDCaracteristicaDestino)
        CopiarLineas(New CaracteristicaVariable, f, data.IDCaracteristicaDestino)
    End Sub

    Private Shared Sub CopiarLineas(ByVal bh As BusinessHelper, ByVal f As IFilter, ByVal IDCaracteristica As String)
        Dim dtLineas As DataTable = bh.Filter(f)
        If dtLineas Is Nothing OrElse dtLineas.Rows.Count = 0 Then Exit Sub
        Dim dtNuevas As DataTable = bh.AddNew()
        For Each dr As DataRow In dtLineas.Rows
            Dim drNueva As DataRow = dtNuevas.NewRow
            For Each col As DataColumn In dtNuevas.Columns
                If dtLineas.Columns.Contains(col.ColumnName) Then drNueva(col.ColumnName) = dr(col.ColumnName)
            Next
            drNueva("IDCaracteristica") = IDCaracteristica
            dtNuevas.Rows.Add(drNueva)
        Next
        bh.Update(dtNuevas)
    End Sub

End Class
