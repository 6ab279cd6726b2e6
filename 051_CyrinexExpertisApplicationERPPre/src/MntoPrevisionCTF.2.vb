' Adjusts a forecast maintenance form to the chosen forecast type by emptying search criteria and
' by switching key columns of the editable grid between locked and drop-down editing.
' LimpiarCriterios clears the lookup fields of the search panel, and ActDesactAdvSearchGrid
' decides, from where the user hit the grid, whether certain key columns can be edited. Both
' select on the same enumtpTipoPrevision value, and for each listed type the fields left filled
' are the ones whose grid columns get locked. Because of Option Compare Text, string comparisons
' in this file, including the column Key checks, ignore case.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI

#End Region

Partial Public Class MntoPrevisionCTF
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Propiedades"

#End Region

    ''' <summary>
    ''' Empties the search criteria that the given forecast type does not keep. Each lookup is reset
    ''' in three places: the text in its box, the separate description label beside it, and its
    ''' Value. The packaging format is also emptied, through both its Text and its Value, in every
    ''' case except PrevDemandaCliFormatoEnvase.
    ''' </summary>
    Private Sub LimpiarCriterios(ByVal TipoPrev As Cyrinex.Expertis.Business.BusinessEnum.enumtpTipoPrevision)

        Select Case TipoPrev
            ' Article is the only field kept, and IDArticulo is the column ActDesactAdvSearchGrid
            ' locks for this type.
            Case enumtpTipoPrevision.PrevDemandaClienteArtFam
                ' The description label is a separate control, so clearing the box alone would
                ' leave the old description showing.
                Me.fwiCliente.TextBox.Clear()
                Me.lblcfwiCliente.Text = String.Empty
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty
                Me.fwiTipo.TextBox.Clear()
                Me.lblcfwiTipo.Text = String.Empty
                Me.fwiFamilia.TextBox.Clear()
                Me.lblcfwiFamilia.Text = String.Empty
                Me.fwiIDSubFamilia.TextBox.Clear()
                Me.ULblDescSubFamilia.Text = String.Empty

                ' The values are reset for the same five fields whose texts were cleared above, so
                ' the box and its value stay in step.
                Me.fwiCliente.Value = Nothing
                Me.fwiIDZona.Value = Nothing
                Me.fwiTipo.Value = Nothing
                Me.fwiFamilia.Value = Nothing
                Me.fwiIDSubFamilia.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

            ' Client is the only field kept, matching the IDCliente column locked in the grid for
            ' this type.
            Case enumtpTipoPrevision.PrevDemandaArticuloZona
                Me.fwiIDArticulo.TextBox.Clear()
                Me.ULblDescArticulo.Text = String.Empty
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty
                Me.fwiTipo.TextBox.Clear()
                Me.lblcfwiTipo.Text = String.Empty
                Me.fwiFamilia.TextBox.Clear()
                Me.lblcfwiFamilia.Text = String.Empty
                Me.fwiIDSubFamilia.TextBox.Clear()
                Me.ULblDescSubFamilia.Text = String.Empty

                ' Article comes first here, in place of the client of the previous case, with the
                ' other four values the same.
                Me.fwiIDArticulo.Value = Nothing
                Me.fwiIDZona.Value = Nothing
                Me.fwiTipo.Value = Nothing
                Me.fwiFamilia.Value = Nothing
                Me.fwiIDSubFamilia.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

            ' Client and article are both kept, the two columns the grid locks together for this
            ' type.
            Case enumtpTipoPrevision.PrevDemandaTipoZona
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty
                Me.fwiTipo.TextBox.Clear()
                Me.lblcfwiTipo.Text = String.Empty
                Me.fwiFamilia.TextBox.Clear()
                Me.lblcfwiFamilia.Text = String.Empty
                Me.fwiIDSubFamilia.TextBox.Clear()
                Me.ULblDescSubFamilia.Text = String.Empty

                Me.fwiIDZona.Value = Nothing
                Me.fwiTipo.Value = Nothing
                Me.fwiFamilia.Value = Nothing
                Me.fwiIDSubFamilia.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

            ' Zone is the only field kept, matching the IDZona column locked for this type; client
            ' and article are both cleared here.
            Case enumtpTipoPrevision.PrevDemandaTipoFam
                Me.fwiCliente.TextBox.Clear()
                Me.lblcfwiCliente.Text = String.Empty
                Me.fwiIDArticulo.TextBox.Clear()
                Me.ULblDescArticulo.Text = String.Empty
                Me.fwiTipo.TextBox.Clear()
                Me.lblcfwiTipo.Text = String.Empty
                Me.fwiFamilia.TextBox.Clear()
                Me.lblcfwiFamilia.Text = String.Empty
                Me.fwiIDSubFamilia.TextBox.Clear()
                Me.ULblDescSubFamilia.Text = String.Empty

                Me.fwiCliente.Value = Nothing
                Me.fwiIDArticulo.Value = Nothing
                Me.fwiTipo.Value = Nothing
                Me.fwiFamilia.Value = Nothing
                Me.fwiIDSubFamilia.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

            ' Both packaging-format types clear only article and zone, and this one the format
            ' too. Client, type, family and subfamily survive, which matches the columns locked
            ' for these types in the grid.
            Case enumtpTipoPrevision.PrevCliArtFormatoEnvase
                ' Only article and zone are touched, so a selected client, type, family or
                ' subfamily carries over.
                Me.fwiIDArticulo.TextBox.Clear()
                Me.ULblDescArticulo.Text = String.Empty
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty

                Me.fwiIDArticulo.Value = Nothing
                Me.fwiIDZona.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

            ' The packaging format is kept as well, as the grid locks its column for this type.
            Case enumtpTipoPrevision.PrevDemandaCliFormatoEnvase
                Me.fwiIDArticulo.TextBox.Clear()
                Me.ULblDescArticulo.Text = String.Empty
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty

                Me.fwiIDArticulo.Value = Nothing
                Me.fwiIDZona.Value = Nothing

            ' Clears all six search fields and the packaging format.
            Case Else
                Me.fwiCliente.TextBox.Clear()
                Me.lblcfwiCliente.Text = String.Empty
                Me.fwiIDArticulo.TextBox.Clear()
                Me.ULblDescArticulo.Text = String.Empty
                Me.fwiIDZona.TextBox.Clear()
                Me.ULblDescZona.Text = String.Empty
                Me.fwiTipo.TextBox.Clear()
                Me.lblcfwiTipo.Text = String.Empty
                Me.fwiFamilia.TextBox.Clear()
                Me.lblcfwiFamilia.Text = String.Empty
                Me.fwiIDSubFamilia.TextBox.Clear()
                Me.ULblDescSubFamilia.Text = String.Empty

                ' Types not listed above, and any new enum value, end up here with nothing kept.
                Me.fwiCliente.Value = Nothing
                Me.fwiIDArticulo.Value = Nothing
                Me.fwiIDZona.Value = Nothing
                Me.fwiTipo.Value = Nothing
                Me.fwiFamilia.Value = Nothing
                Me.fwiIDSubFamilia.Value = Nothing

                Me.AdvFormatoEnvase.Text = String.Empty
                Me.AdvFormatoEnvase.Value = Nothing

        End Select

    End Sub


    ''' <summary>
    ''' Locks or reopens key grid columns for the given forecast type, depending on the grid area
    ''' and column the user hit. Each listed type has a fixed group of columns: locking sets
    ''' EditType to NoEdit and removes the button, and reopening restores Combo with a drop-down
    ''' button. The method only acts when the hit lands on the record navigator or the top border. A
    ''' hit on any other area returns without changes, so the columns keep the state set by an
    ''' earlier call.
    ''' </summary>
    Private Sub ActDesactAdvSearchGrid(ByVal EnumTipo As Cyrinex.Expertis.Business.BusinessEnum.enumtpTipoPrevision)
        Dim Hit As Janus.Windows.GridEX.GridArea = New Janus.Windows.GridEX.GridArea()
        ' The value from New is replaced straight away by the area reported by HitTest.
        Hit = Me.Grid.HitTest
        If Hit = Janus.Windows.GridEX.GridArea.RecordNavigator OrElse _
           Hit = Janus.Windows.GridEX.GridArea.TopBorder Then
            ' colActual is the column under the point that was hit, and its Key chooses between
            ' locking and reopening.
            Dim colActual As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint

            Select Case EnumTipo
                Case enumtpTipoPrevision.PrevDemandaClienteArtFam
                    ' Example: with Row 4 and a hit on IDArticulo, the column is locked. With the
                    ' same row and a hit on IDZona, or with Row -1, it is reopened as a combo with
                    ' a drop-down.
                    If Me.Grid.Row <> -1 AndAlso colActual.Key = "IDArticulo" Then
                        Me.Grid.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton


                    Else
                        Me.Grid.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                    End If
                Case enumtpTipoPrevision.PrevDemandaArticuloZona
                    ' The same pattern applies as above, but on IDCliente.
                    If Me.Grid.Row <> -1 AndAlso colActual.Key = "IDCliente" Then
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    Else
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                    End If

                Case enumtpTipoPrevision.PrevDemandaTipoZona
                    ' A hit on either key locks both columns, and a hit on any other column
                    ' reopens both, so the two always change together.
                    If Me.Grid.Row <> -1 AndAlso (colActual.Key = "IDArticulo" OrElse colActual.Key = "IDCliente") Then
                        Me.Grid.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton

                    Else
                        Me.Grid.Columns("IDArticulo").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDArticulo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                    End If
                Case enumtpTipoPrevision.PrevDemandaTipoFam
                    ' Only IDZona is switched for this type; article and client columns are not
                    ' touched.
                    If Me.Grid.Row <> -1 AndAlso colActual.Key = "IDZona" Then
                        Me.Grid.Columns("IDZona").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDZona").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else

                        Me.Grid.Columns("IDZona").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDZona").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton

                    End If

                Case enumtpTipoPrevision.PrevCliArtFormatoEnvase
                    ' A hit on any one of the four columns locks all four. For example, Row 2 with
                    ' a hit on IDFamilia also locks IDCliente, IDTipo and IDSubFamilia, while a
                    ' hit on IDArticulo reopens all four.
                    If Me.Grid.Row <> -1 AndAlso (colActual.Key = "IDCliente" OrElse colActual.Key = "IDTipo" OrElse colActual.Key = "IDFamilia" OrElse colActual.Key = "IDSubFamilia") Then
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDTipo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDTipo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDFamilia").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDSubFamilia").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDSubFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDTipo").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDTipo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDFamilia").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDSubFamilia").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDSubFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton

                    End If

                Case enumtpTipoPrevision.PrevDemandaCliFormatoEnvase
                    ' The group from the previous case is extended with IDFormatoEnvase, so a hit
                    ' on the format column also locks the other four.
                    If Me.Grid.Row <> -1 AndAlso (colActual.Key = "IDCliente" OrElse colActual.Key = "IDTipo" OrElse colActual.Key = "IDFamilia" OrElse colActual.Key = "IDSubFamilia" OrElse colActual.Key = "IDFormatoEnvase") Then
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDTipo").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDTipo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDFamilia").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        Me.Grid.Columns("IDSubFamilia").EditType = Janus.Windows.GridEX.EditType.NoEdit
                        Me.Grid.Columns("IDSubFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        ' For the format column, only the button is removed, and its EditType is
                        ' not changed by this method.
                        Me.Grid.Columns("IDFormatoEnvase").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        Me.Grid.Columns("IDCliente").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDCliente").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDTipo").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDTipo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDFamilia").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        Me.Grid.Columns("IDSubFamilia").EditType = Janus.Windows.GridEX.EditType.Combo
                        Me.Grid.Columns("IDSubFamilia").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                        ' Reopening restores only the drop-down button of the format column,
                        ' mirroring the lock branch.
                        Me.Grid.Columns("IDFormatoEnvase").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDownButton
                    End If

                ' For any other type, the grid columns are left as they are, even when the hit
                ' test passes.
                Case Else

            End Select
        End If

    End Sub
End Class
