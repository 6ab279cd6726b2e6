' Drives the works grid of the MntoObraPresup form: it keeps the display-mode option buttons of
' the other tabs in step with the active tab, numbers new child works, seeds defaults for rows
' added in GridTrabajos, and decides cell by cell which columns may be edited. A change on a
' Trabajos option reaches TrabajosObraChecked, which calls CheckedAll and then TabTrabajos_Click;
' blnChecked stays True during CheckedAll so the CheckedChanged events it raises do not restart
' the cycle. GridTrabajos_GotFocus reads the current work row drTrabajos and calls
' GeneraCodTrabajo for the new code. Option Compare Text makes the Select Case tests on tab and
' column keys case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Exceptions

Imports Cyrinex.Expertis.Engine.BE.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.CRM

Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Util.Serialization
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoObraPresup

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Variables privadas"


#End Region

    ''' <summary>
    ''' Copies the mode chosen on the active tab to the other tabs' buttons. The PorNivel and
    ''' PorMultinivel buttons take the active tab's values, and the Presup buttons get the opposite
    ''' of a flag that is True when the active tab has either PorNivel or PorMultinivel checked.
    ''' Example: on Trabajos with PorMultinivel checked, the flag is True, so the PorNivel buttons
    ''' get False, the Presup buttons get False, and the PorMultinivel buttons get True.
    ''' </summary>
    Protected Overridable Sub CheckedAll()

        ' Set before any assignment so the CheckedChanged handlers fired by the assignments below
        ' see it and do not call back into this method.
        blnChecked = True

        Dim blnMat, blnMo, blnCen, blnGas, blnVar, blnMed As Boolean

        ' The selected tab's key picks the source buttons. A key that matches no Case changes
        ' nothing, but blnChecked is still set and then cleared.
        Select Case TabTrabajos.SelectedTab.Key
            Case "Trabajos"
                blnMat = (rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked)

                ' The PorNivel values are copied first and the PorMultinivel values after, each
                ' paired with a Presup assignment, so the last write to a Presup button sets its
                ' final state.
                rbtPorNivelMat.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupMat.Checked = Not blnMat
                rbtPorNivelMod.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupMod.Checked = Not blnMat
                rbtPorNivelCentros.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupCentros.Checked = Not blnMat
                rbtPorNivelGastos.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupGastos.Checked = Not blnMat
                rbtPorNivelVarios.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupVarios.Checked = Not blnMat
                rbtPorNivelMedicion.Checked = rbtPorNivelTrabajos.Checked
                rbtPresupMedicion.Checked = Not blnMat

                rbtPorMultinivelMat.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupMat.Checked = Not blnMat
                rbtPorMultinivelMod.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupMod.Checked = Not blnMat
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupCentros.Checked = Not blnMat
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupGastos.Checked = Not blnMat
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupVarios.Checked = Not blnMat
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelTrabajos.Checked
                rbtPresupMedicion.Checked = Not blnMat

            Case "Materiales"
                blnMo = (rbtPorNivelMat.Checked Or rbtPorMultinivelMat.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelMat.Checked
                rbtPresupTrabajos.Checked = Not blnMo
                rbtPorNivelMod.Checked = rbtPorNivelMat.Checked
                rbtPresupMod.Checked = Not blnMo
                rbtPorNivelCentros.Checked = rbtPorNivelMat.Checked
                rbtPresupCentros.Checked = Not blnMo
                rbtPorNivelGastos.Checked = rbtPorNivelMat.Checked
                rbtPresupGastos.Checked = Not blnMo
                rbtPorNivelVarios.Checked = rbtPorNivelMat.Checked
                rbtPresupVarios.Checked = Not blnMo
                rbtPorNivelMedicion.Checked = rbtPorNivelMat.Checked
                rbtPresupMedicion.Checked = Not blnMo


                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelMat.Checked
                rbtPresupTrabajos.Checked = Not blnMo
                rbtPorMultinivelMod.Checked = rbtPorMultinivelMat.Checked
                rbtPresupMod.Checked = Not blnMo
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelMat.Checked
                rbtPresupCentros.Checked = Not blnMo
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelMat.Checked
                rbtPresupGastos.Checked = Not blnMo
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelMat.Checked
                rbtPresupVarios.Checked = Not blnMo
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelMat.Checked
                rbtPresupMedicion.Checked = Not blnMo

            Case "Mod"
                blnMo = (rbtPorNivelMod.Checked Or rbtPorMultinivelMod.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelMod.Checked
                rbtPresupTrabajos.Checked = Not blnMo
                rbtPorNivelMat.Checked = rbtPorNivelMod.Checked
                rbtPresupMat.Checked = Not blnMo
                rbtPorNivelCentros.Checked = rbtPorNivelMod.Checked
                rbtPresupCentros.Checked = Not blnMo
                rbtPorNivelGastos.Checked = rbtPorNivelMod.Checked
                rbtPresupGastos.Checked = Not blnMo
                rbtPorNivelVarios.Checked = rbtPorNivelMod.Checked
                rbtPresupVarios.Checked = Not blnMo
                rbtPorNivelMedicion.Checked = rbtPorNivelMod.Checked
                rbtPresupMedicion.Checked = Not blnMo

                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelMod.Checked
                rbtPresupTrabajos.Checked = Not blnMo
                rbtPorMultinivelMat.Checked = rbtPorMultinivelMod.Checked
                rbtPresupMod.Checked = Not blnMo
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelMod.Checked
                rbtPresupCentros.Checked = Not blnMo
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelMod.Checked
                rbtPresupGastos.Checked = Not blnMo
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelMod.Checked
                rbtPresupVarios.Checked = Not blnMo
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelMod.Checked
                rbtPresupMedicion.Checked = Not blnMo

            Case "Centros"
                blnCen = (rbtPorNivelCentros.Checked Or rbtPorMultinivelCentros.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelCentros.Checked
                rbtPresupTrabajos.Checked = Not blnCen
                rbtPorNivelMat.Checked = rbtPorNivelCentros.Checked
                rbtPresupMat.Checked = Not blnCen
                rbtPorNivelMod.Checked = rbtPorNivelCentros.Checked
                rbtPresupMod.Checked = Not blnCen
                rbtPorNivelGastos.Checked = rbtPorNivelCentros.Checked
                rbtPresupGastos.Checked = Not blnCen
                rbtPorNivelVarios.Checked = rbtPorNivelCentros.Checked
                rbtPresupVarios.Checked = Not blnCen
                rbtPorNivelMedicion.Checked = rbtPorNivelCentros.Checked
                rbtPresupMedicion.Checked = Not blnCen

                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupTrabajos.Checked = Not blnCen
                rbtPorMultinivelMat.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupMod.Checked = Not blnCen
                rbtPorMultinivelMod.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupCentros.Checked = Not blnCen
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupGastos.Checked = Not blnCen
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupVarios.Checked = Not blnCen
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelCentros.Checked
                rbtPresupMedicion.Checked = Not blnCen

            Case "Gastos"
                blnGas = (rbtPorNivelGastos.Checked Or rbtPorMultinivelGastos.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelGastos.Checked
                rbtPresupTrabajos.Checked = Not blnGas
                rbtPorNivelMat.Checked = rbtPorNivelGastos.Checked
                rbtPresupMat.Checked = Not blnGas
                rbtPorNivelMod.Checked = rbtPorNivelGastos.Checked
                rbtPresupMod.Checked = Not blnGas
                rbtPorNivelCentros.Checked = rbtPorNivelGastos.Checked
                rbtPresupCentros.Checked = Not blnGas
                rbtPorNivelVarios.Checked = rbtPorNivelGastos.Checked
                rbtPresupVarios.Checked = Not blnGas
                rbtPorNivelMedicion.Checked = rbtPorNivelGastos.Checked
                rbtPresupMedicion.Checked = Not blnGas

                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupTrabajos.Checked = Not blnGas
                rbtPorMultinivelMat.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupMod.Checked = Not blnGas
                rbtPorMultinivelMod.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupCentros.Checked = Not blnGas
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupGastos.Checked = Not blnGas
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupVarios.Checked = Not blnGas
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelGastos.Checked
                rbtPresupMedicion.Checked = Not blnGas

            Case "Varios"
                blnVar = (rbtPorNivelVarios.Checked Or rbtPorMultinivelVarios.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelVarios.Checked
                rbtPresupTrabajos.Checked = Not blnVar
                rbtPorNivelMat.Checked = rbtPorNivelVarios.Checked
                rbtPresupMat.Checked = Not blnVar
                rbtPorNivelMod.Checked = rbtPorNivelVarios.Checked
                rbtPresupMod.Checked = Not blnVar
                rbtPorNivelCentros.Checked = rbtPorNivelVarios.Checked
                rbtPresupCentros.Checked = Not blnVar
                rbtPorNivelGastos.Checked = rbtPorNivelVarios.Checked
                rbtPresupGastos.Checked = Not blnVar
                rbtPorNivelMedicion.Checked = rbtPorNivelVarios.Checked
                rbtPresupMedicion.Checked = Not blnVar

                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupTrabajos.Checked = Not blnVar
                rbtPorMultinivelMat.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupMod.Checked = Not blnVar
                rbtPorMultinivelMod.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupCentros.Checked = Not blnVar
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupGastos.Checked = Not blnVar
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupVarios.Checked = Not blnVar
                rbtPorMultinivelMedicion.Checked = rbtPorMultinivelVarios.Checked
                rbtPresupMedicion.Checked = Not blnVar

            Case "Mediciones"
                blnMed = (rbtPorNivelMedicion.Checked Or rbtPorMultinivelMedicion.Checked)

                rbtPorNivelTrabajos.Checked = rbtPorNivelMedicion.Checked
                rbtPresupTrabajos.Checked = Not blnMed
                rbtPorNivelMat.Checked = rbtPorNivelMedicion.Checked
                rbtPresupMat.Checked = Not blnMed
                rbtPorNivelMod.Checked = rbtPorNivelMedicion.Checked
                rbtPresupMod.Checked = Not blnMed
                rbtPorNivelCentros.Checked = rbtPorNivelMedicion.Checked
                rbtPresupCentros.Checked = Not blnMed
                rbtPorNivelGastos.Checked = rbtPorNivelMedicion.Checked
                rbtPresupGastos.Checked = Not blnMed
                rbtPorNivelVarios.Checked = rbtPorNivelMedicion.Checked
                rbtPresupVarios.Checked = Not blnMed

                rbtPorMultinivelTrabajos.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupTrabajos.Checked = Not blnMed
                rbtPorMultinivelMat.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupMod.Checked = Not blnMed
                rbtPorMultinivelMod.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupCentros.Checked = Not blnMed
                rbtPorMultinivelCentros.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupGastos.Checked = Not blnMed
                rbtPorMultinivelGastos.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupVarios.Checked = Not blnMed
                rbtPorMultinivelVarios.Checked = rbtPorMultinivelMedicion.Checked
                rbtPresupMedicion.Checked = Not blnMed

        End Select

        ' Cleared only after every assignment has run, so later CheckedChanged events from user
        ' clicks are handled normally again.
        blnChecked = False

    End Sub

    ''' <summary>
    ''' Handles all three Trabajos mode buttons. Nothing happens until dtTrabajos exists and holds
    ''' at least one row.
    ''' </summary>
    Protected Overridable Sub TrabajosObraChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtPresupTrabajos.CheckedChanged, rbtPorNivelTrabajos.CheckedChanged, rbtPorMultinivelTrabajos.CheckedChanged


        If Not IsNothing(dtTrabajos) AndAlso dtTrabajos.Rows.Count > 0 Then
            ' The work-detail panel shows only in the PorNivel or PorMultinivel modes. This line
            ' also runs during CheckedAll's cascade, because only the block below tests
            ' blnChecked.
            pnlVerTrabajo.Visible = (rbtPorNivelTrabajos.Checked Or rbtPorMultinivelTrabajos.Checked)

            ' Skipped when no record is loaded, or when the change was raised by CheckedAll
            ' itself; this stops the recursion that CheckedAll's own assignments would start.
            If Not IsNothing(CurrentData()) AndAlso Not blnChecked Then

                CheckedAll()

                ' Simulates a tab click with empty EventArgs so the active tab reloads in the
                ' newly chosen mode once the other tabs are aligned.
                TabTrabajos_Click(TabTrabajos, New EventArgs())

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a code for a new work by appending a number to the current work's CodTrabajo. The
    ''' first candidate is the number of sibling rows plus one, raised until no row in the data has
    ''' that code; with no siblings the result is parent.1. Example: parent "T1" with children
    ''' "T1.1" and "T1.3" gives a count of 2, so it tries "T1.3", finds it, and returns "T1.4".
    ''' Numbers at or below the count are never reused.
    ''' </summary>
    Protected Overridable Function GeneraCodTrabajo(Optional ByVal blnPorNivel As Boolean = False) As String

        Dim dvTrabajos As DataView
        Dim fFind As Filter
        Dim intNumTrab As Integer
        Dim strCodTrabaPadre, strCodigoTrabajo As String
        Dim blnFinGen As Boolean

        ' Filters are applied to a view over a copy of ndTrabajos.Data, so changing RowFilter here
        ' never alters the rows bound to the grid.
        dvTrabajos = New DataView(ndTrabajos.Data.Copy())
        If Not dvTrabajos Is Nothing Then

            intNumTrab = 1
            ' drTrabajos is read with no null check, so callers need a current work row;
            ' GridTrabajos_GotFocus checks this before calling.
            strCodTrabaPadre = drTrabajos("CodTrabajo")

            strCodigoTrabajo = strCodTrabaPadre & "." & dvTrabajos.Count + intNumTrab

            fFind = New Filter
            ' Siblings are matched by the parent ID when the caller passes blnPorNivel, or by the
            ' parent code when only the PorNivel button is checked. In any other mode the count
            ' covers top-level rows, those with a null parent ID, but the code is still prefixed
            ' with the current work's code.
            If rbtPorNivelTrabajos.Checked Or blnPorNivel Then

                If blnPorNivel Then
                    fFind.Add(New NumberFilterItem("IDTrabajoPresupPadre", drTrabajos("IDTrabajoPresup")))
                Else
                    fFind.Add(New StringFilterItem("CodTrabajoPadre", strCodTrabaPadre))
                End If
                strCodigoTrabajo = strCodTrabaPadre
            Else
                fFind.Add(New IsNullFilterItem("IDTrabajoPresupPadre", True))
                strCodigoTrabajo = strCodTrabaPadre
            End If
            dvTrabajos.RowFilter = fFind.Compose(New AdoFilterComposer)

            ' With no matching rows intNumTrab stays 1; otherwise the search starts one past the
            ' sibling count.
            If dvTrabajos.Count <> 0 Then

                intNumTrab = dvTrabajos.Count
                ' Each pass tries the next number and stops at the first candidate that no row
                ' uses. The number only grows and the rows are finite, so the loop ends.
                Do
                    intNumTrab += 1
                    fFind.Clear()
                    ' The filter is cleared and rebuilt on the exact candidate code, so the
                    ' collision test covers every row in the copy, not just the siblings.
                    fFind.Add(New StringFilterItem("CodTrabajo", strCodTrabaPadre & "." & intNumTrab))
                    dvTrabajos.RowFilter = fFind.Compose(New AdoFilterComposer)

                    If dvTrabajos.Count = 0 Then
                        blnFinGen = True
                    End If
                Loop Until blnFinGen
            End If

            ' The number is always joined to the parent code with a dot, so a child of "T1.4" gets
            ' a code such as "T1.4.1".
            strCodigoTrabajo &= "." & CStr(intNumTrab)

            Return strCodigoTrabajo
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Each time the grid gains focus, the defaults for the next new row are first reset to null
    ''' and then filled again. This stops values taken from an earlier parent, or from another mode,
    ''' carrying over to new rows. IDPresup and IDTipoObra always come from the current record.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridTrabajos.GotFocus

        With GridTrabajos
            .Columns("TipoLinea").DefaultValue = 0
            .Columns("IDPresup").DefaultValue = CurrentRow("IDPresup")
            .Columns("IDTipoObra").DefaultValue = CurrentRow("IDTipoObra")
            .Columns("IDTipoTrabajo").DefaultValue = DBNull.Value
            .Columns("IDSubTipoTrabajo").DefaultValue = DBNull.Value
            .Columns("CodTrabajo").DefaultValue = DBNull.Value
            .Columns("DescTrabajo").DefaultValue = DBNull.Value
            .Columns("CodTrabajoPadre").DefaultValue = DBNull.Value
            .Columns("IDTrabajoPresupPadre").DefaultValue = DBNull.Value
            .Columns("Nivel").DefaultValue = DBNull.Value

            ' In PorNivel mode with a selected work, the new row becomes that work's child. Type,
            ' subtype and description are inherited only where Length of the parent's value is
            ' positive, and the parent's ID becomes IDTrabajoPresupPadre.
            If rbtPorNivelTrabajos.Checked AndAlso Not drTrabajos Is Nothing Then

                If Length(drTrabajos("IDTipoTrabajo")) > 0 Then .Columns("IDTipoTrabajo").DefaultValue = drTrabajos("IDTipoTrabajo")
                If Length(drTrabajos("IDSubTipoTrabajo")) > 0 Then .Columns("IDSubTipoTrabajo").DefaultValue = drTrabajos("IDSubTipoTrabajo")
                ' The generated code and CodTrabajoPadre are set only when the parent has a code,
                ' because GeneraCodTrabajo builds the new code from it.
                If Length(drTrabajos("CodTrabajo")) > 0 Then
                    .Columns("CodTrabajo").DefaultValue = GeneraCodTrabajo()
                    .Columns("CodTrabajoPadre").DefaultValue = drTrabajos("CodTrabajo")
                End If
                If Length(drTrabajos("DescTrabajo")) > 0 Then .Columns("DescTrabajo").DefaultValue = drTrabajos("DescTrabajo")
                If Length(drTrabajos("IDTrabajoPresup")) > 0 Then .Columns("IDTrabajoPresupPadre").DefaultValue = drTrabajos("IDTrabajoPresup")
                ' The level is one below the parent: a parent at Nivel 2 gives 3, and a parent
                ' with a null Nivel counts as 0 and gives 1.
                .Columns("Nivel").DefaultValue = Nz(drTrabajos("Nivel"), 0) + 1
            End If
            .Columns("TipoCosteDI").DefaultValue = 0

            ' The order number is assigned only when the box has text. With an empty box the
            ' column keeps whatever default it already had, because it is not reset above.
            If Length(Me.txtNumeroPedido.Text) > 0 Then
                .Columns("NumeroPedido").DefaultValue = Me.txtNumeroPedido.Text
            End If

            .Columns("NoAcumular").DefaultValue = blnNoAcumular

            .Columns("IDUDMedida").DefaultValue = mstrIDUDMedida
            ' Uses the current record's IDCentroGestion and falls back to mstrIDCGestion when that
            ' field is null.
            .Columns("IDCentroGestion").DefaultValue = Nz(CurrentRow("IDCentroGestion"), mstrIDCGestion)

        End With

    End Sub

    ''' <summary>
    ''' Decides for each cell whether editing may start, by setting e.Cancel. Columns not named in
    ''' the Select stay editable while the state allows edits.
    ''' </summary>
    Protected Overridable Sub GridTrabajos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridTrabajos.EditingCell

        Dim blnTrabajo As Boolean

        With GridTrabajos
            ' In the Realizado and Aprobado states every edit is refused by the Else branch; in
            ' any other state the rule depends on the column and the row's TipoLinea.
            If cbxEstado.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumopcEstado.enumEstRealizado And cbxEstado.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumopcEstado.enumEstAprobado Then

                ' Rows of type Trabajo or RepTrabajo count as work rows, whose quantity, date,
                ' order and lookup columns are locked below.
                blnTrabajo = .Value("TipoLinea") = Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo.enumTLTrabajo _
                Or .Value("TipoLinea") = Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo.enumTLRepTrabajo

                Select Case e.Column.Key

                    Case "Incremento"
                        ' Incremento can be edited only on RepTrabajo rows.
                        e.Cancel = (.Value("TipoLinea") <> Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo.enumTLRepTrabajo)

                    Case "ImpPresupTrabajoA", "MargenTrabajo", "ImpPresupTrabajoVentaA"

                        ' Amounts and margin open only when NoAcumular is non-zero and the row is
                        ' not a Trabajo line, and the editor is then forced to a plain text box.
                        ' Example: a RepTrabajo row with NoAcumular 1 opens; the same row with
                        ' NoAcumular 0 does not.
                        If .Value("NoAcumular") = 0 OrElse .Value("TipoLinea") = Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo.enumTLTrabajo Then
                            e.Cancel = True
                        Else
                            .Columns(e.Column.Key).EditType = Janus.Windows.GridEX.EditType.TextBox
                        End If

                    Case "QPresup", "TipoCosteDI", "FechaInicio", "FechaFin", "DuracionPresup", "NumeroPedido", "CodTrabajoPadre", "Nivel"

                        e.Cancel = blnTrabajo

                    Case "NoAcumular"

                        e.Cancel = .Value("TipoLinea") = Cyrinex.Expertis.Business.BusinessEnum.enumTipoLineaTrabajo.enumTLTrabajo

                    ' ButtonStyle belongs to the whole column, so both branches set it. Otherwise
                    ' a button hidden for a work row would stay hidden when a row of another type
                    ' is edited next.
                    Case "IDUDMedida", "IDArticulo", "IDCentroGestion"

                        If blnTrabajo Then
                            .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoBorders
                            e.Cancel = True
                        Else
                            .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Button
                        End If

                End Select
            Else
                ' Any state equal to Realizado or Aprobado locks every cell and hides the column's
                ' button, whatever the row type.
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoBorders
            End If
        End With


    End Sub

End Class
