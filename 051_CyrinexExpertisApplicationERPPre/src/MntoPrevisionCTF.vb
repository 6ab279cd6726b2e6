' Keeps a grid of loaded rows, its criteria inputs and a row filter in step with the forecast type
' chosen in CmbTipoPrevision. MostrarOculCriterios enables the criteria inputs that matter for a
' type. MostrarOculColumns sets the matching base set of visible grid columns, and for each listed
' type the two agree on which ID/Desc pairs are in play. ComposeFilter then reads the criteria
' texts, hides the column pair of each filled criterion and re-shows pairs the type uses when a
' criterion is empty. It applies the result as the RowFilter of DtGrid's default view. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class MntoPrevisionCTF
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto




    ''' <summary>
    ''' Filters the rows already in DtGrid through its DefaultView rather than loading new data.
    ''' Every criterion follows one pattern: a non-empty text hides its ID/Desc pair and adds a
    ''' clause on the ID column. An empty text only ever sets the pair visible, never hidden, so the
    ''' result rests on the layout MostrarOculColumns has set for the type.
    ''' </summary>
    Private Sub ComposeFilter()

        ' Collects one clause per non-empty criterion; with no clauses the row filter below is
        ' cleared.
        Dim filter As New Filter

        ' The result of Length alone is the condition, so any text at all counts as a filled
        ' criterion. Example: with type ClienteSemana and a client code typed, IDCliente and
        ' DescCliente are hidden and a clause on IDCliente is added. Clearing the code and calling
        ' again re-shows the pair through the branch below.
        If Length(fwiCliente.Text) Then
            Grid.Columns("IDCliente").Visible = False
            Grid.Columns("DescCliente").Visible = False
            filter.Add("IDCliente", , fwiCliente.Text)
        Else
            ' This relies on the enum's numeric order: every forecast type whose value is at or above
            ' TotalSemanaArticulo restores the client columns. Reordering or inserting enum
            ' members changes which types show them.
            If CmbTipoPrevision.Value = enumtpTipoPrevision.ClienteSemana OrElse _
                CmbTipoPrevision.Value >= enumtpTipoPrevision.TotalSemanaArticulo OrElse _
                CmbTipoPrevision.Value = enumtpTipoPrevision.TotalTipoArticuloCliente Then
                Grid.Columns("IDCliente").Visible = True
                Grid.Columns("DescCliente").Visible = True
            End If

        End If

        ' Tipo, Familia and SubFamilia share one rule: their pairs come back only for
        ' TotalTipoArticuloCliente and Previsionfam_cli, the two types whose base layout shows
        ' them.
        If Length(fwiTipo.Text) Then
            Grid.Columns("IDTipo").Visible = False
            Grid.Columns("DescTipo").Visible = False
            filter.Add("IDTipo", , fwiTipo.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.TotalTipoArticuloCliente OrElse _
                CmbTipoPrevision.Value = enumtpTipoPrevision.Previsionfam_cli Then
                Grid.Columns("IDTipo").Visible = True
                Grid.Columns("DescTipo").Visible = True
            End If
        End If

        ' Example: type Previsionfam_cli with only fwiFamilia filled. The Familia pair is hidden
        ' and one clause is added, while the Cliente, Tipo, SubFamilia and FormatoEnvase pairs are
        ' set visible. Count is then 1, so a composed filter is applied.
        If Length(fwiFamilia.Text) Then
            Grid.Columns("IDFamilia").Visible = False
            Grid.Columns("DescFamilia").Visible = False
            filter.Add("IDFamilia", , fwiFamilia.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.TotalTipoArticuloCliente OrElse _
                CmbTipoPrevision.Value = enumtpTipoPrevision.Previsionfam_cli Then
                Grid.Columns("IDFamilia").Visible = True
                Grid.Columns("DescFamilia").Visible = True
            End If
        End If

        ' Article columns come back only for ArticuloCliente and TotalSemanaArticulo, matching
        ' where MostrarOculColumns shows them. For any other type an empty article text leaves
        ' those columns as they are.
        If Length(fwiIDArticulo.Text) Then
            Grid.Columns("IDArticulo").Visible = False
            Grid.Columns("DescArticulo").Visible = False
            filter.Add("IDArticulo", , fwiIDArticulo.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.ArticuloCliente _
                OrElse CmbTipoPrevision.Value = enumtpTipoPrevision.TotalSemanaArticulo Then

                Grid.Columns("IDArticulo").Visible = True
                Grid.Columns("DescArticulo").Visible = True
            End If

        End If

        ' Zona columns are restored only for ZonaSemana, the one type whose base layout shows
        ' them.
        If Length(fwiIDZona.Text) Then
            Grid.Columns("IDZona").Visible = False
            Grid.Columns("DescZona").Visible = False
            filter.Add("IDZona", , fwiIDZona.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.ZonaSemana Then
                Grid.Columns("IDZona").Visible = True
                Grid.Columns("DescZona").Visible = True
            End If

        End If

        If Length(fwiIDSubFamilia.Text) Then
            Grid.Columns("IDSubFamilia").Visible = False
            Grid.Columns("DescSubFamilia").Visible = False
            filter.Add("IDSubFamilia", , fwiIDSubFamilia.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.TotalTipoArticuloCliente OrElse _
                CmbTipoPrevision.Value = enumtpTipoPrevision.Previsionfam_cli Then
                Grid.Columns("IDSubFamilia").Visible = True
                Grid.Columns("DescSubFamilia").Visible = True
            End If
        End If

        ' This criterion is read from AdvFormatoEnvase, and only Previsionfam_cli both enables
        ' that input and shows its columns.
        If Length(AdvFormatoEnvase.Text) Then
            Grid.Columns("IDFormatoEnvase").Visible = False
            Grid.Columns("DescFormatoEnvase").Visible = False
            filter.Add("IDFormatoEnvase", , AdvFormatoEnvase.Text)
        Else
            If CmbTipoPrevision.Value = enumtpTipoPrevision.Previsionfam_cli Then
                Grid.Columns("IDFormatoEnvase").Visible = True
                Grid.Columns("DescFormatoEnvase").Visible = True
            End If
        End If

        ' IIf evaluates both arguments, so Compose runs even when the filter has no clauses; only
        ' the chosen value is assigned. String.Empty removes any earlier row filter, so clearing
        ' every criterion shows all loaded rows again.
        DtGrid.DefaultView.RowFilter = IIf(filter.Count <> 0, _
                                                filter.Compose(New AdoFilterComposer), String.Empty)

    End Sub

    ''' <summary>
    ''' Enables exactly the criteria inputs whose columns MostrarOculColumns shows for the same
    ''' type, and shows ChkPlanMaestro only for ArticuloCliente. Nothing here clears the Text of an
    ''' input it disables, and ComposeFilter reads Text without checking Enabled.
    ''' </summary>
    Private Sub MostrarOculCriterios(ByVal TipoPrev As enumtpTipoPrevision)

        Select Case TipoPrev

            Case enumtpTipoPrevision.ArticuloCliente
                fwiIDArticulo.Enabled = True
                fwiCliente.Enabled = False
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = False
                fwiFamilia.Enabled = False
                fwiIDSubFamilia.Enabled = False
                ChkPlanMaestro.Visible = True
                AdvFormatoEnvase.Enabled = False

            Case enumtpTipoPrevision.ClienteSemana
                fwiIDArticulo.Enabled = False
                fwiCliente.Enabled = True
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = False
                fwiFamilia.Enabled = False
                fwiIDSubFamilia.Enabled = False
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = False

            ' The only listed type that enables the article and client inputs together, matching
            ' the two pairs its layout shows.
            Case enumtpTipoPrevision.TotalSemanaArticulo
                fwiIDArticulo.Enabled = True
                fwiCliente.Enabled = True
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = False
                fwiFamilia.Enabled = False
                fwiIDSubFamilia.Enabled = False
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = False

            Case enumtpTipoPrevision.ZonaSemana
                fwiIDArticulo.Enabled = False
                fwiCliente.Enabled = False
                fwiIDZona.Enabled = True
                fwiTipo.Enabled = False
                fwiFamilia.Enabled = False
                fwiIDSubFamilia.Enabled = False
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = False

            ' Client, Tipo, Familia and SubFamilia inputs are enabled here, in line with the four
            ' pairs this type's layout shows.
            Case enumtpTipoPrevision.TotalTipoArticuloCliente
                fwiIDArticulo.Enabled = False
                fwiCliente.Enabled = True
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = True
                fwiFamilia.Enabled = True
                fwiIDSubFamilia.Enabled = True
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = False

            ' Differs from TotalTipoArticuloCliente only in enabling AdvFormatoEnvase.
            Case enumtpTipoPrevision.Previsionfam_cli
                fwiIDArticulo.Enabled = False
                fwiCliente.Enabled = True
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = True
                fwiFamilia.Enabled = True
                fwiIDSubFamilia.Enabled = True
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = True

            ' Any type not listed above, including a value outside the enum's members, leaves
            ' every criterion disabled and ChkPlanMaestro hidden.
            Case Else
                fwiIDArticulo.Enabled = False
                fwiCliente.Enabled = False
                fwiIDZona.Enabled = False
                fwiTipo.Enabled = False
                fwiFamilia.Enabled = False
                fwiIDSubFamilia.Enabled = False
                ChkPlanMaestro.Visible = False
                AdvFormatoEnvase.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Sets the base layout for a type, and each listed case assigns all fifteen columns, so the
    ''' outcome does not depend on what was visible before. There is no Case Else, so for any other
    ''' type the columns keep their previous visibility. ComposeFilter only adjusts ID/Desc pairs on
    ''' top of this layout. Calling it after this method keeps its hiding of filled criteria, while
    ''' calling this method afterwards re-shows those pairs.
    ''' </summary>
    Private Sub MostrarOculColumns(ByVal TipoPrev As enumtpTipoPrevision)
        With Grid
            Select Case TipoPrev

                Case enumtpTipoPrevision.ArticuloCliente
                    .Columns("IDArticulo").Visible = True
                    .Columns("DescArticulo").Visible = True
                    .Columns("IDCliente").Visible = False
                    .Columns("DescCliente").Visible = False
                    .Columns("IDZona").Visible = False
                    .Columns("DescZona").Visible = False
                    .Columns("IDTipo").Visible = False
                    .Columns("DescTipo").Visible = False
                    .Columns("IDFamilia").Visible = False
                    .Columns("DescFamilia").Visible = False
                    .Columns("IDSubFamilia").Visible = False
                    .Columns("DescSubFamilia").Visible = False
                    ' TT is shown for every listed type except ClienteSemana and ZonaSemana;
                    ' ComposeFilter never changes it.
                    .Columns("TT").Visible = True
                    .Columns("IDFormatoEnvase").Visible = False
                    .Columns("DescFormatoEnvase").Visible = False

                Case enumtpTipoPrevision.ClienteSemana
                    .Columns("IDArticulo").Visible = False
                    .Columns("DescArticulo").Visible = False
                    .Columns("IDCliente").Visible = True
                    .Columns("DescCliente").Visible = True
                    .Columns("IDZona").Visible = False
                    .Columns("DescZona").Visible = False
                    .Columns("IDTipo").Visible = False
                    .Columns("DescTipo").Visible = False
                    .Columns("IDFamilia").Visible = False
                    .Columns("DescFamilia").Visible = False
                    .Columns("IDSubFamilia").Visible = False
                    .Columns("DescSubFamilia").Visible = False
                    .Columns("TT").Visible = False
                    .Columns("IDFormatoEnvase").Visible = False
                    .Columns("DescFormatoEnvase").Visible = False

                ' Article and client pairs are both shown here, which is why ComposeFilter
                ' restores either pair for this type when its criterion is empty.
                Case enumtpTipoPrevision.TotalSemanaArticulo
                    .Columns("IDArticulo").Visible = True
                    .Columns("DescArticulo").Visible = True
                    .Columns("IDCliente").Visible = True
                    .Columns("DescCliente").Visible = True
                    .Columns("IDZona").Visible = False
                    .Columns("DescZona").Visible = False
                    .Columns("IDTipo").Visible = False
                    .Columns("DescTipo").Visible = False
                    .Columns("IDFamilia").Visible = False
                    .Columns("DescFamilia").Visible = False
                    .Columns("IDSubFamilia").Visible = False
                    .Columns("DescSubFamilia").Visible = False
                    .Columns("TT").Visible = True
                    .Columns("IDFormatoEnvase").Visible = False
                    .Columns("DescFormatoEnvase").Visible = False

                ' Only the Zona pair is shown, the one pair ComposeFilter restores for ZonaSemana.
                Case enumtpTipoPrevision.ZonaSemana
                    .Columns("IDArticulo").Visible = False
                    .Columns("DescArticulo").Visible = False
                    .Columns("IDCliente").Visible = False
                    .Columns("DescCliente").Visible = False
                    .Columns("IDZona").Visible = True
                    .Columns("DescZona").Visible = True
                    .Columns("IDTipo").Visible = False
                    .Columns("DescTipo").Visible = False
                    .Columns("IDFamilia").Visible = False
                    .Columns("DescFamilia").Visible = False
                    .Columns("IDSubFamilia").Visible = False
                    .Columns("DescSubFamilia").Visible = False
                    .Columns("TT").Visible = False
                    .Columns("IDFormatoEnvase").Visible = False
                    .Columns("DescFormatoEnvase").Visible = False

                ' This case hides IDFormatoEnvase and DescFormatoEnvase, since its layout does
                ' not use them.
                Case enumtpTipoPrevision.TotalTipoArticuloCliente
                    .Columns("IDArticulo").Visible = False
                    .Columns("DescArticulo").Visible = False
                    .Columns("IDCliente").Visible = True
                    .Columns("DescCliente").Visible = True
                    .Columns("IDZona").Visible = False
                    .Columns("DescZona").Visible = False
                    .Columns("IDTipo").Visible = True
                    .Columns("DescTipo").Visible = True
                    .Columns("IDFamilia").Visible = True
                    .Columns("DescFamilia").Visible = True
                    .Columns("IDSubFamilia").Visible = True
                    .Columns("DescSubFamilia").Visible = True
                    .Columns("TT").Visible = True
                    .Columns("IDFormatoEnvase").Visible = False
                    .Columns("DescFormatoEnvase").Visible = False

                ' Previsionfam_cli is the only listed type that shows the FormatoEnvase pair,
                ' matching the only case in MostrarOculCriterios that enables AdvFormatoEnvase.
                Case enumtpTipoPrevision.Previsionfam_cli
                    .Columns("IDArticulo").Visible = False
                    .Columns("DescArticulo").Visible = False
                    .Columns("IDCliente").Visible = True
                    .Columns("DescCliente").Visible = True
                    .Columns("IDZona").Visible = False
                    .Columns("DescZona").Visible = False
                    .Columns("IDTipo").Visible = True
                    .Columns("DescTipo").Visible = True
                    .Columns("IDFamilia").Visible = True
                    .Columns("DescFamilia").Visible = True
                    .Columns("IDSubFamilia").Visible = True
                    .Columns("DescSubFamilia").Visible = True
                    .Columns("TT").Visible = True
                    .Columns("IDFormatoEnvase").Visible = True
                    .Columns("DescFormatoEnvase").Visible = True
            End Select
        End With
    End Sub

End Class
