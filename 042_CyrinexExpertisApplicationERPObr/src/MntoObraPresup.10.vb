' Builds a read-only tree in TvwObraCompleta showing a budgeted work line, its cost contents and
' its sub-lines, with one node per row, a fixed label layout and an icon index for each category.
' PintarNodoTrabajoCompleto is the entry point: it draws the work line, then filters the shared
' providers ndMateriales, ndMOD, ndCentros, ndGastos, ndVarios and ndMediciones by that line's
' IDTrabajoPresup. It passes each matching row set to its Pintar method, which adds a translated
' heading node and then one child per row through the matching PintarNodo method. Child work lines
' come from ndTrabajos by IDTrabajoPresupPadre and are drawn recursively in secuencia order, so
' every provider must be loaded before drawing starts. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BC3

Partial Public Class MntoObraPresup
    Inherits SimpleMnto

#Region " CONTROLES "
#End Region

#Region " OPCIONES DE LA BARRA DE ACCESO "

#Region " CAMPOS GLOBALES "
#End Region

#Region " DATAPROVIDERS "
#End Region

#Region " CARGA / PINTADO "

#Region " DATOS "
    ''' <summary>
    ''' Adds the node for one work line, then its category groups, then its child lines beneath it.
    ''' With oNode Nothing the node becomes a root of TvwObraCompleta; otherwise it becomes a child
    ''' of oNode. dtTrabajos is only handed on unchanged to the recursive calls.
    ''' </summary>
    Protected Overridable Sub PintarNodoTrabajoCompleto(ByVal drTrabajo As DataRow, ByVal dtTrabajos As DataTable, Optional ByVal oNode As TreeNode = Nothing)
        Dim dblImporte As Double
        Dim strImporte As String
        Dim strNode As String = drTrabajo("CodTrabajo") & " -> " & drTrabajo("DescTrabajo")
        ' The code-and-description part is forced to exactly 75 characters so the amount text
        ' starts in the same column on every node. For example, "A01 -> Muro" has 11 characters
        ' and gets Space(64), while a 90-character label is cut to its first 75.
        If Len(strNode) > 75 Then
            strNode = Strings.Left(strNode, 75)
        Else
            strNode = strNode & Space(75 - Len(strNode))
        End If
        ' dblImporte appears in the label only for TrabajoDeCoste lines. The other label branch
        ' below formats ImpPresupQTrabajoVentaA from the row directly.
        If drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Partida _
                    Or drTrabajo("TipoLinea") = enumTipoLineaTrabajo.TrabajoDeCoste Then
            dblImporte = CDbl(drTrabajo("ImpAcumuladoVenta"))
        Else
            dblImporte = CDbl(drTrabajo("ImpPresupQTrabajoVentaA"))
        End If
        ' Cost work lines show only their accumulated amount. Every other line shows unit price,
        ' quantity and amount, followed by five trailing spaces. The "#,##0.00" mask turns 1234.5
        ' into "1,234.50", with separators taken from the current culture.
        If drTrabajo("TipoLinea") = enumTipoLineaTrabajo.TrabajoDeCoste Then
            strImporte = "  Importe: " & Format(dblImporte, "#,##0.00")
        Else
            strImporte = "Precio: " & Format(drTrabajo("ImpPresupTrabajoVentaA"), "#,##0.00") _
            & " Ctd: " & Format(drTrabajo("QPresup"), "#,##0.00") _
            & " Importe: " & Format(drTrabajo("ImpPresupQTrabajoVentaA"), "#,##0.00") _
            & Space(5)
        End If
        strNode = strNode & Space(5) & strImporte
        ' The local oNode is re-pointed at the new node, so the category groups and child lines
        ' below attach to this work line and not to the caller's parent.
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        ' A Partida gets icon 1, or icon 10 when ImpPresupQTrabajoA is null or zero, because Nz
        ' maps null to 0. Icon 10 is the same one used for AjusteTrabajo. Cost and elementary
        ' lines also get a yellow or orange background. Any other TipoLinea keeps the TreeView's
        ' default icon.
        If drTrabajo("TipoLinea") = enumTipoLineaTrabajo.Partida Then
            oNode.ImageIndex = 1
            If Nz(drTrabajo("ImpPresupQTrabajoA"), 0) = 0 Then
                oNode.ImageIndex = 10
            End If
        ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.AjusteTrabajo Then
            oNode.ImageIndex = 10
        ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.TrabajoDeCoste Then
            oNode.ImageIndex = 8
            oNode.BackColor = Color.FromArgb(255, 255, 128)
        ElseIf drTrabajo("TipoLinea") = enumTipoLineaTrabajo.TrabajoElemental Then
            oNode.ImageIndex = 9
            oNode.BackColor = Color.FromArgb(255, 192, 128)
        End If
        ' Without this line the node would switch to the tree's default selected image when
        ' clicked.
        oNode.SelectedImageIndex = oNode.ImageIndex
        Dim strFilter As String
        ' The filter string is composed for DataTable.Select. Each provider table is copied before
        ' selecting, so the rows handed to the Pintar methods belong to that copy, not to the
        ' provider's table. The order of the calls below sets the order of the groups under the
        ' node: materials, labour, centres, expenses, miscellaneous, measurements, then sub-lines.
        strFilter = New NumberFilterItem("IDTrabajoPresup", drTrabajo("IDTrabajoPresup")).Compose(New AdoFilterComposer)
        PintarMateriales(ndMateriales.Data.Copy.Select(strFilter), oNode)
        PintarMOD(ndMOD.Data.Copy.Select(strFilter), oNode)
        PintarCentros(ndCentros.Data.Copy.Select(strFilter), oNode)
        PintarGastos(ndGastos.Data.Copy.Select(strFilter), oNode)
        PintarVarios(ndVarios.Data.Copy.Select(strFilter), oNode)
        PintarMediciones(ndMediciones.Data.Copy.Select(strFilter), oNode)
        ' Sub-lines are the rows whose parent id is this line's id, sorted by secuencia. Each one
        ' repeats this whole method one level deeper, so the tree depth follows the nesting in
        ' ndTrabajos.
        strFilter = New NumberFilterItem("IDTrabajoPresupPadre", drTrabajo("IDTrabajoPresup")).Compose(New AdoFilterComposer)
        Dim aDr() As DataRow = ndTrabajos.Data.Copy.Select(strFilter, "secuencia")
        For Each dr As DataRow In aDr
            PintarNodoTrabajoCompleto(dr, dtTrabajos, oNode)
        Next
        ' Clears only the local reference; the node stays in the tree.
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Adds the MATERIALES heading only when at least one row matched; a Nothing or empty array
    ''' adds nothing. The heading is added through oNode.Nodes directly, so a parent node is
    ''' required here.
    ''' </summary>
    Protected Overridable Sub PintarMateriales(ByVal drMateriales() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not drMateriales Is Nothing AndAlso drMateriales.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("MATERIALES"))
            oNode.ImageIndex = 2
            oNode.SelectedImageIndex = 2
            Dim dr As DataRow
            For Each dr In drMateriales
                Dim strNode As String
                ' Importe UD is QUnidad × PrecioVentaA, and Importe is QPresup × PrecioVentaA. For
                ' example, price 12.50 with QUnidad 2 and QPresup 10 gives 25.00 and 125.00. The
                ' String.Empty pieces add no text.
                strNode = "Artículo: " & dr("IDMaterial") & " - " & dr("DescMaterial") & _
                    String.Empty & " Precio: " & Format(dr("PrecioVentaA"), "#,##0.00") & _
                    String.Empty & " Ctd.UD: " & Format(dr("QUnidad"), "#,##0.00") & _
                    String.Empty & " Importe UD: " & Format(dr("QUnidad") * dr("PrecioVentaA"), "#,##0.00") & _
                    String.Empty & " Ctd.: " & Format(dr("QPresup"), "#,##0.00") & _
                    String.Empty & " Importe: " & Format(dr("QPresup") * dr("PrecioVentaA"), "#,##0.00")
                PintarNodoMaterial(strNode, oNode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds its own label from id, description and total quantity. The quantity is converted with
    ''' default number-to-text rules, with no format mask.
    ''' </summary>
    Protected Overridable Sub PintarNodoMaterial(ByVal strIDMaterial As String, ByVal strDescMaterial As String, ByVal dblQPresup As Double, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String = "Artículo: " & strIDMaterial & " - " & strDescMaterial & "  Cantidad Total: " & dblQPresup
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 2
        oNode.SelectedImageIndex = 2
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Takes a ready-made label; this is the overload PintarMateriales uses. Icon 2 matches the
    ''' MATERIALES heading.
    ''' </summary>
    Protected Overridable Sub PintarNodoMaterial(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 2
        oNode.SelectedImageIndex = 2
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as materials, but quantities are hours. HorasUnidad × PrecioVentaA gives the
    ''' per-unit amount, and HorasPresupMod × PrecioVentaA gives the total.
    ''' </summary>
    Protected Overridable Sub PintarMOD(ByVal dtMOD() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not dtMOD Is Nothing AndAlso dtMOD.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("MOD"))
            oNode.ImageIndex = 3
            oNode.SelectedImageIndex = 3
            Dim dr As DataRow
            For Each dr In dtMOD
                Dim strNode As String
                ' For example, 1.5 hours per unit and 8 budgeted hours at 20.00 give Importe UD
                ' 30.00 and Importe 160.00.
                strNode = "Categoría: " & dr("IDCategoria") & " - " & dr("DescCategoria") _
                    & "  Tipo Hora: " & dr("DescHora") & String.Empty _
                    & " Precio: " & Format(dr("PrecioVentaA"), "#,##0.00") & String.Empty _
                    & " Ctd.UD: " & Format(dr("HorasUnidad"), "#,##0.00") & String.Empty _
                    & " Importe UD: " & Format(dr("HorasUnidad") * dr("PrecioVentaA"), "#,##0.00") & String.Empty _
                    & " Ctd.: " & Format(dr("HorasPresupMod"), "#,##0.00") & String.Empty _
                    & " Importe: " & Format(dr("HorasPresupMod") * dr("PrecioVentaA"), "#,##0.00")
                PintarNodoMOD(strNode, oNode)
            Next
            oNode = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Takes a ready-made label; icon 3 matches the MOD heading.
    ''' </summary>
    Protected Overridable Sub PintarNodoMOD(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 3
        oNode.SelectedImageIndex = 3
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Builds a label from category and hour type only, with no amounts.
    ''' </summary>
    Protected Overridable Sub PintarNodoMOD(ByVal strIDCategoria As String, ByVal strDescCategoria As String, ByVal strDescHora As String, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String = "Categoría: " & strIDCategoria & " - " & strDescCategoria & "  Tipo Hora: " & strDescHora
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 3
        oNode.SelectedImageIndex = 3
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Centre rows show no per-unit amount, unlike materials and labour. The total is
    ''' HorasPresupCentro × PrecioVentaA; for example, 3 hours at 40.00 shows 120.00.
    ''' </summary>
    Protected Overridable Sub PintarCentros(ByVal dtCentros() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not dtCentros Is Nothing AndAlso dtCentros.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("CENTROS"))
            oNode.ImageIndex = 4
            oNode.SelectedImageIndex = 4
            Dim dr As DataRow
            For Each dr In dtCentros
                Dim strNode As String
                strNode = "Centro: " & dr("IDCentro") & " - " & dr("DescCentro") _
                 & String.Empty & " Ctd.UD: " & Format(dr("HorasUnidad"), "#,##0.00") & String.Empty _
                 & " Precio: " & Format(dr("PrecioVentaA"), "#,##0.00") & String.Empty _
                 & " Ctd.: " & Format(dr("HorasPresupCentro"), "#,##0.00") & String.Empty _
                 & " Importe: " & Format(dr("HorasPresupCentro") * dr("PrecioVentaA"), "#,##0.00")
                PintarNodoCentros(strNode, oNode)
            Next
            oNode = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Takes a ready-made label; icon 4 matches the CENTROS heading.
    ''' </summary>
    Protected Overridable Sub PintarNodoCentros(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 4
        oNode.SelectedImageIndex = 4
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Builds a label from centre id and description only.
    ''' </summary>
    Protected Overridable Sub PintarNodoCentros(ByVal strIDCentro As String, ByVal strDescCentro As String, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String = "Centro: " & strIDCentro & " - " & strDescCentro
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 4
        oNode.SelectedImageIndex = 4
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' The expense amount is read from ImpPresupGastoVentaA as stored, not computed from a price
    ''' and a quantity.
    ''' </summary>
    Protected Overridable Sub PintarGastos(ByVal dtGastos() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not dtGastos Is Nothing AndAlso dtGastos.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("GASTOS"))
            oNode.ImageIndex = 5
            oNode.SelectedImageIndex = 5
            Dim dr As DataRow
            For Each dr In dtGastos
                Dim strNode As String
                strNode = "Gasto: " & dr("IDGasto") & " - " & dr("DescGasto") & String.Empty _
                 & " Importe: " & Format(dr("ImpPresupGastoVentaA"), "#,##0.00")

                ' When AplicarQ is set, the label gets the marker "  Aplicar cantidad"; otherwise
                ' nothing is added.
                If CBool(dr("AplicarQ")) Then
                    strNode &= "  Aplicar cantidad"
                End If

                PintarNodoGastos(strNode, oNode)
            Next
            oNode = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Takes a ready-made label; icon 5 matches the GASTOS heading.
    ''' </summary>
    Protected Overridable Sub PintarNodoGastos(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 5
        oNode.SelectedImageIndex = 5
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Builds a label from expense id and description only.
    ''' </summary>
    Protected Overridable Sub PintarNodoGastos(ByVal strIDGasto As String, ByVal strDescGasto As String, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String = "Gasto: " & strIDGasto & " - " & strDescGasto
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 5
        oNode.SelectedImageIndex = 5
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors PintarGastos for miscellaneous rows, reading the amount from ImpPresupVariosVentaA
    ''' and using the same AplicarQ marker.
    ''' </summary>
    Protected Overridable Sub PintarVarios(ByVal dtVarios() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not dtVarios Is Nothing AndAlso dtVarios.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("VARIOS"))
            oNode.ImageIndex = 6
            oNode.SelectedImageIndex = 6
            Dim dr As DataRow
            For Each dr In dtVarios
                Dim strNode As String
                strNode = "Varios: " & dr("IDVarios") & " - " & dr("DescVarios") & String.Empty _
                & " Importe: " & Format(dr("ImpPresupVariosVentaA"), "#,##0.00")
                If CBool(dr("AplicarQ")) Then
                    strNode &= "  Aplicar cantidad"
                End If
                PintarNodoVarios(strNode, oNode)
            Next
            oNode = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Takes a ready-made label; icon 6 matches the VARIOS heading.
    ''' </summary>
    Protected Overridable Sub PintarNodoVarios(ByVal strText As String, Optional ByVal oNode As TreeNode = Nothing)
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strText)
        Else
            oNode = oNode.Nodes.Add(strText)
        End If
        oNode.ImageIndex = 6
        oNode.SelectedImageIndex = 6
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Builds a label from id and description only.
    ''' </summary>
    Protected Overridable Sub PintarNodoVarios(ByVal strIDVarios As String, ByVal strDescVarios As String, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String = "Varios: " & strIDVarios & " - " & strDescVarios
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 6
        oNode.SelectedImageIndex = 6
        oNode = Nothing
    End Sub

    ''' <summary>
    ''' Measurement rows go through the field-by-field overload instead of a ready-made label. Nz
    ''' turns each null dimension or total into 0 before the Double parameters receive it.
    ''' </summary>
    Protected Overridable Sub PintarMediciones(ByVal dtMedicion() As DataRow, Optional ByVal oNode As TreeNode = Nothing)

        If Not dtMedicion Is Nothing AndAlso dtMedicion.Length > 0 Then
            oNode = oNode.Nodes.Add(ExpertisApp.Traslate("MEDICIONES"))
            oNode.ImageIndex = 7
            oNode.SelectedImageIndex = 7
            Dim dr As DataRow
            For Each dr In dtMedicion
                PintarNodoMediciones(dr("DescMedicion") & String.Empty, _
                                     Nz(dr("QPI"), 0), Nz(dr("Largo"), 0), _
                                     Nz(dr("Ancho"), 0), Nz(dr("Alto"), 0), _
                                     Nz(dr("Total"), 0), oNode)
            Next
            oNode = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Numbers are joined with default conversion and no format mask. For example, QPI 2, Largo
    ''' 3.5, Ancho 1, Alto 0 and Total 7 give " PI: 2 LARGO: 3.5 ANCHO: 1 ALTO: 0 TOTAL: 7", with
    ''' the decimal sign taken from the current culture. Total is shown as stored and is not
    ''' recomputed from the dimensions.
    ''' </summary>
    Protected Overridable Sub PintarNodoMediciones(ByVal strDescMedicion As String, ByVal dblQPI As Double, ByVal dblLargo As Double, ByVal dblAncho As Double, ByVal dblAlto As Double, ByVal dblTotal As Double, Optional ByVal oNode As TreeNode = Nothing)
        Dim strNode As String
        strNode = "Descripción: " & strDescMedicion & " PI: " & dblQPI & " LARGO: " & dblLargo & " ANCHO: " & dblAncho & " ALTO: " & dblAlto & " TOTAL: " & dblTotal
        If oNode Is Nothing Then
            oNode = TvwObraCompleta.Nodes.Add(strNode)
        Else
            oNode = oNode.Nodes.Add(strNode)
        End If
        oNode.ImageIndex = 7
        oNode.SelectedImageIndex = 7
        oNode = Nothing
    End Sub

#End Region

#End Region

#End Region

End Class
