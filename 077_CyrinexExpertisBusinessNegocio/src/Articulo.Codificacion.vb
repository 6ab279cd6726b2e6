Partial Public Class Articulo

    ''' <summary>
    ''' What an item is coded from: its type, family and subfamily (whose coding scheme applies, the
    ''' subfamily's first, else the family's, else the type's, unless IDCodigo names one), the values
    ''' of its characteristics (IDCaracteristica, Valor) and its record. UpdateContador: whether a
    ''' counter part takes its number for good (True) or only shows the next one (False).
    ''' </summary>
    <Serializable()> Public Class DataCodifArt
        Public IDTipo As String
        Public IDFamilia As String
        Public IDSubfamilia As String
        Public Caracteristicas As DataTable
        Public Articulo As DataTable
        Public IDCodigo As String
        Public UpdateContador As Boolean = True

        Public Sub New(ByVal IDTipo As String, ByVal IDFamilia As String, ByVal IDSubfamilia As String, ByVal Caracteristicas As DataTable, ByVal Articulo As DataTable, ByVal IDCodigo As String)
            Me.IDTipo = IDTipo
            Me.IDFamilia = IDFamilia
            Me.IDSubfamilia = IDSubfamilia
            Me.Caracteristicas = Caracteristicas
            Me.Articulo = Articulo
            Me.IDCodigo = IDCodigo
        End Sub
    End Class

    ''' <summary>The code and the description an item's coding scheme gives it.</summary>
    <Serializable()> Public Class DataCodifReturn
        Public IDArticulo As String
        Public DescArticulo As String

        Public Sub New(ByVal IDArticulo As String, ByVal DescArticulo As String)
            Me.IDArticulo = IDArticulo
            Me.DescArticulo = DescArticulo
        End Sub
    End Class

    ''' <summary>
    ''' Codes an item by its coding scheme (tbCodificacionCabecera/tbCodificacionDetalle). The code
    ''' parts (TipoCodigo True) and the description parts (False) are joined in their order, each
    ''' followed by its Separador: a part takes a field of the item (IDCampo; a description part, the
    ''' CampoDescRel of the TablaRelacionada entity's row whose CampoCodigoRel holds it), a
    ''' characteristic's value (IDCaracteristica; a description part, its DescValor), or else, in the
    ''' code, the scheme's counter. A code part is cut or padded with zeros on the left to its
    ''' Longitud; a part without value is written as "?" (as many as its Longitud), which marks the
    ''' code as incomplete. Nothing when no scheme applies.
    ''' </summary>
    <Task()> Public Shared Function CodificarArticulo(ByVal data As DataCodifArt, ByVal services As ServiceProvider) As DataCodifReturn
        Dim idCodigo As String = data.IDCodigo & String.Empty
        If Length(idCodigo) = 0 AndAlso Length(data.IDSubfamilia) > 0 Then
            Dim dt As DataTable = New Subfamilia().SelOnPrimaryKey(data.IDTipo, data.IDFamilia, data.IDSubfamilia)
            If dt.Rows.Count > 0 Then idCodigo = dt.Rows(0)("IDCodigo") & String.Empty
        End If
        If Length(idCodigo) = 0 AndAlso Length(data.IDFamilia) > 0 Then
            Dim dt As DataTable = New Familia().SelOnPrimaryKey(data.IDTipo, data.IDFamilia)
            If dt.Rows.Count > 0 Then idCodigo = dt.Rows(0)("IDCodigo") & String.Empty
        End If
        If Length(idCodigo) = 0 AndAlso Length(data.IDTipo) > 0 Then
            Dim dt As DataTable = New TipoArticulo().SelOnPrimaryKey(data.IDTipo)
            If dt.Rows.Count > 0 Then idCodigo = dt.Rows(0)("IDCodigo") & String.Empty
        End If
        If Length(idCodigo) = 0 Then Return Nothing
        Dim cabecera As DataTable = New CodificacionCabecera().SelOnPrimaryKey(idCodigo)
        If cabecera.Rows.Count = 0 Then Return Nothing

        Dim partes As DataTable = New CodificacionDetalle().Filter(New StringFilterItem("IDCodigo", idCodigo), "Orden")
        Dim articulo As DataRow = Nothing
        If data.Articulo IsNot Nothing AndAlso data.Articulo.Rows.Count > 0 Then articulo = data.Articulo.Rows(0)
        Dim codigo As New System.Text.StringBuilder
        Dim descripcion As New System.Text.StringBuilder
        For Each parte As DataRow In partes.Rows
            Dim esCodigo As Boolean = CBool(Nz(parte("TipoCodigo"), True))
            Dim longitud As Integer = CInt(Nz(parte("Longitud"), 0))
            Dim valor As String = String.Empty
            If Length(parte("IDCampo")) > 0 Then
                Dim campo As String = CStr(parte("IDCampo"))
                If articulo IsNot Nothing AndAlso articulo.Table.Columns.Contains(campo) Then valor = articulo(campo) & String.Empty
                If Not esCodigo AndAlso Length(valor) > 0 AndAlso Length(parte("TablaRelacionada")) > 0 Then
                    valor = ValorRelacionado(CStr(parte("TablaRelacionada")), parte("CampoCodigoRel") & String.Empty, parte("CampoDescRel") & String.Empty, valor)
                End If
            ElseIf Length(parte("IDCaracteristica")) > 0 Then
                valor = ValorCaracteristica(data.Caracteristicas, CStr(parte("IDCaracteristica")))
                If Not esCodigo AndAlso Length(valor) > 0 Then
                    Dim dtValor As DataTable = New CaracteristicaValor().SelOnPrimaryKey(parte("IDCaracteristica"), valor)
                    If dtValor.Rows.Count > 0 Then valor = dtValor.Rows(0)("DescValor") & String.Empty
                End If
            ElseIf esCodigo AndAlso Length(cabecera.Rows(0)("IDContador")) > 0 Then
                Dim idContador As String = CStr(cabecera.Rows(0)("IDContador"))
                If data.UpdateContador Then
                    valor = Business.General.Contador.CounterValueID(idContador, services)
                Else
                    valor = Business.General.Contador.CounterValueTx(idContador, services).strCounterValue
                End If
            End If
            If Length(valor) = 0 Then
                valor = New String("?"c, Math.Max(longitud, 1))
            ElseIf esCodigo AndAlso longitud > 0 Then
                valor = If(valor.Length > longitud, valor.Substring(0, longitud), valor.PadLeft(longitud, "0"c))
            End If
            If esCodigo Then
                codigo.Append(valor).Append(parte("Separador") & String.Empty)
            Else
                descripcion.Append(valor).Append(parte("Separador") & String.Empty)
            End If
        Next
        Return New DataCodifReturn(codigo.ToString(), descripcion.ToString().Trim())
    End Function

    ''' <summary>The characteristic's value among the item's (IDCaracteristica, Valor); empty when it has none.</summary>
    Private Shared Function ValorCaracteristica(ByVal caracteristicas As DataTable, ByVal idCaracteristica As String) As String
        If caracteristicas Is Nothing Then Return String.Empty
        For Each r As DataRow In caracteristicas.Rows
            If r.RowState <> DataRowState.Deleted AndAlso String.Equals(r("IDCaracteristica") & String.Empty, idCaracteristica, StringComparison.OrdinalIgnoreCase) Then Return r("Valor") & String.Empty
        Next
        Return String.Empty
    End Function

    ''' <summary>The description field of the entity's row whose code field holds the value; the value itself when there is none.</summary>
    Private Shared Function ValorRelacionado(ByVal entidad As String, ByVal campoCodigo As String, ByVal campoDesc As String, ByVal valor As String) As String
        If Length(campoCodigo) = 0 OrElse Length(campoDesc) = 0 Then Return valor
        Dim dt As DataTable = BusinessHelper.CreateBusinessObject(entidad).Filter(New StringFilterItem(campoCodigo, valor))
        If dt.Rows.Count = 0 Then Return valor
        Return dt.Rows(0)(campoDesc) & String.Empty
    End Function

End Class
