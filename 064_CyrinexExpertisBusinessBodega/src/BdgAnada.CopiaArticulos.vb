' The articles of a vintage carried to another one (005 BdgCIAltaArticulo): each article of the source
' vintage with the components of its structure that are of that vintage too, the code and description
' each would get in the target vintage by its coding scheme, and the copy of the chosen ones.
Partial Public Class BdgAnada

    ''' <summary>The source vintage (IDAnada), the target one, and the articles' filters (empty: all).</summary>
    <Serializable()> Public Class DataGetExpArt
        Public IDAnada As String
        Public IDAnadaDestino As String
        Public IDArticulo As String
        Public IDTipo As String
        Public IDFamilia As String
        Public IDSubFamilia As String
    End Class

    ''' <summary>The rows of an explosion to code again for the target vintage IDAnada.</summary>
    <Serializable()> Public Class DataCheckCodif
        Public Dt As DataTable
        Public IDAnada As String

        Public Sub New(ByVal Dt As DataTable, ByVal IDAnada As String)
            Me.Dt = Dt
            Me.IDAnada = IDAnada
        End Sub
    End Class

    ''' <summary>An article to copy (IDArticuloOrigen) under its new code and description into AnadaDestino.</summary>
    <Serializable()> Public Class DataCopiarAnada
        Public IDArticuloOrigen As String
        Public IDArticuloNew As String
        Public DescArticulo As String
        Public AnadaDestino As String
        Public OpcionesCopia As Articulo.InfoCopiaArticulo
    End Class

    ''' <summary>
    ''' One row (Orden) per article of the source vintage (IDArticulo = IDComponente) followed by the
    ''' components of its structure, at any depth, of that vintage (a component after the article it
    ''' belongs to, so a higher Orden); each coded for the target vintage (CodificarFila).
    ''' </summary>
    <Task()> Public Shared Function GetExplosionArticulos(ByVal data As DataGetExpArt, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Orden", GetType(Integer))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("IDComponente", GetType(String))
        dt.Columns.Add("DescComponente", GetType(String))
        dt.Columns.Add("IDCodigo", GetType(String))
        dt.Columns.Add("NuevoCodigo", GetType(String))
        dt.Columns.Add("NuevoDescCodigo", GetType(String))
        dt.Columns.Add("Existe", GetType(Boolean))
        dt.Columns.Add("Correcto", GetType(Boolean))
        dt.Columns.Add("Error", GetType(String))

        Dim f As New Filter
        f.Add(New StringFilterItem("IDAnada", data.IDAnada))
        If Length(data.IDArticulo) > 0 Then f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        If Length(data.IDTipo) > 0 Then f.Add(New StringFilterItem("IDTipo", data.IDTipo))
        If Length(data.IDFamilia) > 0 Then f.Add(New StringFilterItem("IDFamilia", data.IDFamilia))
        If Length(data.IDSubFamilia) > 0 Then f.Add(New StringFilterItem("IDSubfamilia", data.IDSubFamilia))
        For Each art As DataRow In New Articulo().Filter(f, "IDArticulo").Rows
            AddExplosion(dt, CStr(art("IDArticulo")), art, data.IDAnada, New List(Of String))
        Next
        For Each dr As DataRow In dt.Rows
            CodificarFila(dr, data.IDAnadaDestino, services)
        Next
        Return dt
    End Function

    Private Shared Sub AddExplosion(ByVal dt As DataTable, ByVal idArticulo As String, ByVal componente As DataRow, ByVal idAnada As String, ByVal camino As List(Of String))
        Dim idComponente As String = CStr(componente("IDArticulo"))
        If camino.Contains(idComponente) Then Exit Sub
        dt.Rows.Add(dt.Rows.Count + 1, idArticulo, idComponente, componente("DescArticulo"))
        camino.Add(idComponente)
        For Each est As DataRow In New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", idComponente), "IDComponente").Rows
            Dim dtComp As DataTable = New Articulo().SelOnPrimaryKey(est("IDComponente"))
            If dtComp.Rows.Count > 0 AndAlso String.Equals(dtComp.Rows(0)("IDAnada") & String.Empty, idAnada, StringComparison.OrdinalIgnoreCase) Then
                AddExplosion(dt, idArticulo, dtComp.Rows(0), idAnada, camino)
            End If
        Next
        camino.Remove(idComponente)
    End Sub

    ''' <summary>Codes the rows again for the target vintage; the same table is returned.</summary>
    <Task()> Public Shared Function CheckCodifArticulos(ByVal data As DataCheckCodif, ByVal services As ServiceProvider) As DataTable
        For Each dr As DataRow In data.Dt.Rows
            If dr.RowState <> DataRowState.Deleted Then CodificarFila(dr, data.IDAnada, services)
        Next
        Return data.Dt
    End Function

    ''' <summary>
    ''' The code and description the row's component gets by its coding scheme (IDCodigo: its
    ''' subfamily's, else its family's, else its type's) with the target vintage as its IDAnada and
    ''' its characteristics' values (077 Articulo.CodificarArticulo, the counter only shown). Existe:
    ''' an article holds that code; Correcto: the code is complete ("?" marks a missing part) and
    ''' differs from the component's own; Error: why it could not be coded.
    ''' </summary>
    Private Shared Sub CodificarFila(ByVal dr As DataRow, ByVal idAnadaDestino As String, ByVal services As ServiceProvider)
        Dim idComponente As String = CStr(dr("IDComponente"))
        dr("NuevoCodigo") = DBNull.Value : dr("NuevoDescCodigo") = DBNull.Value : dr("IDCodigo") = DBNull.Value
        dr("Existe") = False : dr("Correcto") = False : dr("Error") = DBNull.Value
        Try
            Dim art As New Articulo
            Dim dtArt As DataTable = art.SelOnPrimaryKey(idComponente)
            If dtArt.Rows.Count = 0 Then ApplicationService.GenerateError("El Artículo | no existe.", Quoted(idComponente))
            Dim a As DataRow = dtArt.Rows(0)
            dtArt.Columns("IDAnada").ReadOnly = False
            a("IDAnada") = idAnadaDestino
            Dim idCodigo As String = String.Empty
            If Length(a("IDSubfamilia")) > 0 Then idCodigo = CodigoDe(New Subfamilia().SelOnPrimaryKey(a("IDTipo"), a("IDFamilia"), a("IDSubfamilia")))
            If Length(idCodigo) = 0 AndAlso Length(a("IDFamilia")) > 0 Then idCodigo = CodigoDe(New Familia().SelOnPrimaryKey(a("IDTipo"), a("IDFamilia")))
            If Length(idCodigo) = 0 AndAlso Length(a("IDTipo")) > 0 Then idCodigo = CodigoDe(New TipoArticulo().SelOnPrimaryKey(a("IDTipo")))
            If Length(idCodigo) = 0 Then ApplicationService.GenerateError("El Artículo | no tiene codificación.", Quoted(idComponente))
            dr("IDCodigo") = idCodigo

            Dim caract As DataTable = New ArticuloCaracteristica().Filter(New StringFilterItem("IDArticulo", idComponente))
            Dim datos As New Articulo.DataCodifArt(a("IDTipo") & String.Empty, a("IDFamilia") & String.Empty, a("IDSubfamilia") & String.Empty, caract, dtArt, idCodigo)
            datos.UpdateContador = False
            Dim codigo As Articulo.DataCodifReturn = ProcessServer.ExecuteTask(Of Articulo.DataCodifArt, Articulo.DataCodifReturn)(AddressOf Articulo.CodificarArticulo, datos, services)
            If codigo Is Nothing Then ApplicationService.GenerateError("La codificación | no existe.", Quoted(idCodigo))
            dr("NuevoCodigo") = codigo.IDArticulo
            dr("NuevoDescCodigo") = codigo.DescArticulo
            dr("Existe") = art.SelOnPrimaryKey(codigo.IDArticulo).Rows.Count > 0
            dr("Correcto") = Not codigo.IDArticulo.Contains("?") AndAlso Not String.Equals(codigo.IDArticulo, idComponente, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            dr("Error") = ex.Message
        End Try
    End Sub

    Private Shared Function CodigoDe(ByVal dt As DataTable) As String
        If dt.Rows.Count = 0 Then Return String.Empty
        Return dt.Rows(0)("IDCodigo") & String.Empty
    End Function

    ''' <summary>
    ''' Copies each article, in the order given (components before the articles they belong to),
    ''' under its new code and description (077 Articulo.CopiaArticulo with the copy options), into
    ''' the target vintage; in the copied structures the components copied here give way to their
    ''' copies. An article whose new code exists already is not copied, its copy stands. Each copy is
    ''' one transaction: the log holds the articles made and the errors.
    ''' </summary>
    <Task()> Public Shared Function CopiarAnada(ByVal data As List(Of DataCopiarAnada), ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        Dim nuevos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each d As DataCopiarAnada In data
            nuevos(d.IDArticuloOrigen) = d.IDArticuloNew
        Next
        Dim art As New Articulo
        For Each d As DataCopiarAnada In data
            If art.SelOnPrimaryKey(d.IDArticuloNew).Rows.Count > 0 Then Continue For
            Try
                AdminData.BeginTx()
                Dim copia As New Articulo.DatosArtCopia
                copia.IDArticulo = d.IDArticuloOrigen
                copia.IDArticuloNew = d.IDArticuloNew
                copia.DescArticulo = d.DescArticulo
                copia.InfoCopiar = d.OpcionesCopia
                ProcessServer.ExecuteTask(Of Articulo.DatosArtCopia, String)(AddressOf Articulo.CopiaArticulo, copia, services)

                Dim dtArt As DataTable = art.SelOnPrimaryKey(d.IDArticuloNew)
                dtArt.Rows(0)("IDAnada") = d.AnadaDestino
                art.Update(dtArt)

                Dim est As New ArticuloEstructura
                Dim dtEst As DataTable = est.Filter(New StringFilterItem("IDArticulo", d.IDArticuloNew))
                Dim dtVieja As DataTable = dtEst.Clone
                Dim dtNueva As DataTable = dtEst.Clone
                For Each dc As DataColumn In dtNueva.Columns
                    dc.ReadOnly = False
                Next
                For Each r As DataRow In dtEst.Rows
                    Dim idNuevo As String = Nothing
                    If nuevos.TryGetValue(r("IDComponente") & String.Empty, idNuevo) AndAlso art.SelOnPrimaryKey(idNuevo).Rows.Count > 0 Then
                        Dim nr As DataRow = dtNueva.NewRow
                        nr.ItemArray = r.ItemArray
                        nr("IDComponente") = idNuevo
                        For Each audi As String In New String() {"FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"}
                            If dtNueva.Columns.Contains(audi) Then nr(audi) = DBNull.Value
                        Next
                        dtNueva.Rows.Add(nr)
                        dtVieja.ImportRow(r)
                    End If
                Next
                If dtNueva.Rows.Count > 0 Then
                    est.Delete(dtVieja)
                    est.Update(dtNueva)
                End If
                AdminData.CommitTx(True)
                log.AddCreatedElement(d.IDArticuloNew, d.IDArticuloNew)
            Catch ex As Exception
                AdminData.RollBackTx(True)
                log.AddError(d.IDArticuloOrigen, ex.Message)
            End Try
        Next
        Return log
    End Function

End Class
