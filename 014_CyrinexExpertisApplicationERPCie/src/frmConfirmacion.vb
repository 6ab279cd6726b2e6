' Runs a modal confirmation dialog for one inventory closing action (proposal, close, or post the
' close) on a fiscal year and closing period. AbrirConfirmacion loads the caller's year and
' period, reads the closing's status flags through SituacionCierre, shows the dialog, and hands
' the year and period back through its ByRef arguments. The OK button runs ValidarParametros,
' which checks the required fields and the status flags against the chosen action. Only when that
' passes are the edited year and period copied into the fields that AbrirConfirmacion returns. The
' search-box events filter periods by year and refresh the flags when another period is picked.
#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

#End Region

Partial Public Class frmConfirmacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones Varias"

    ''' <summary>
    ''' Set to True only on a validated OK while the obsolete-items combo is visible; callers read
    ''' it through MostrarObsoletos after the dialog closes.
    ''' </summary>
    Private mblnMostrarObsoletos As Boolean
    ''' <summary>
    ''' Written only by AdvEjercicio_SelectionChanged, so it stays False until the user picks a year
    ''' in the search box.
    ''' </summary>
    Private mblnEjercicioCerrado As Boolean
    ''' <summary>
    ''' Status of the closing row for the current year and period, filled by SituacionCierre;
    ''' ValidarParametros decides on these, not on the TxtPropuesta, TxtCerrado and TxtContabilizado
    ''' texts.
    ''' </summary>
    Private mblnPropuestaCorrecta As Boolean
    Private mblnCierreCerrado As Boolean
    Private mblnCierreContabilizado As Boolean
    ''' <summary>
    ''' A value of -1 means no period: it is shown as an empty box and SituacionCierre skips the
    ''' lookup.
    ''' </summary>
    Private mintPeriodo As Integer
    Private mAction As General.enumAction
    Private mstrEjercicio As String
    Private mstrSi As String
    Private mstrNo As String

#End Region

    ''' <summary>
    ''' Period description passed by the caller; ValidarParametros requires it to be shown for the
    ''' proposal and close actions.
    ''' </summary>
    Private mstrComplementary As String

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Public ReadOnly Property MostrarObsoletos() As Boolean
        Get
            Return mblnMostrarObsoletos
        End Get
    End Property

    ''' <summary>
    ''' The integer action is converted to enumAction. After a Cancel, the ByRef arguments come back
    ''' unchanged, because the fields are only overwritten in BtnOk_Click after validation passes.
    ''' </summary>
    Public Function AbrirConfirmacion(ByVal intAction As Integer, ByRef strIDEjercicio As String, ByRef intPeriodo As Integer, ByVal strFrmCaption As String, Optional ByVal strComplementary As String = "") As System.Windows.Forms.DialogResult

        mAction = intAction
        Me.Text = strFrmCaption
        mstrEjercicio = strIDEjercicio
        mintPeriodo = intPeriodo
        mstrComplementary = strComplementary

        AdvEjercicio.Text = mstrEjercicio
        ' For example, period 3 shows "3" and period -1 shows an empty box.
        AdvPeriodo.Text = IIf(mintPeriodo <> -1, mintPeriodo, String.Empty)
        ' The description is set only when there is both a period and complementary text;
        ' otherwise the label keeps its current text and the date check in ValidarParametros may
        ' fail.
        If [Global].Length(AdvPeriodo.Text) > 0 AndAlso [Global].Length(mstrComplementary) > 0 Then
            ULblDescPeriodo.Text = mstrComplementary
        End If

        ' Must run before ShowDialog so the flags and status boxes match the incoming year and
        ' period.
        SituacionCierre(mstrEjercicio, mintPeriodo)
        ' Only the proposal action offers the obsolete-items choice, so MostrarObsoletos stays
        ' False for the other actions.
        Select Case mAction
            Case General.enumAction.Propuesta
                cboIncluirObsoletos.DataSource = New EnumData("enumSiNo")
                cboIncluirObsoletos.Value = enumSiNo.Si
                cboIncluirObsoletos.Visible = True
                lblIncluirObsoletos.Visible = True
        End Select

        BtnOk.Focus()
        ' Blocks until a button sets DialogResult.
        ShowDialog()

        strIDEjercicio = mstrEjercicio
        intPeriodo = mintPeriodo
        Return Me.DialogResult

    End Function

    ''' <summary>
    ''' Reads the CierreInventario row matching the year and closing month, and uses the first row.
    ''' With an empty year or a negative month nothing changes, so the previous flags and texts
    ''' remain.
    ''' </summary>
    Private Sub SituacionCierre(ByVal strIDEjercicio As String, ByVal intIDMesCierre As Integer)

        If [Global].Length(strIDEjercicio) > 0 AndAlso intIDMesCierre >= 0 Then

            Dim Filter As New Filter
            Filter.Add("IDEjercicio", FilterOperator.Equal, strIDEjercicio, FilterType.String)
            Filter.Add("IDMesCierre", FilterOperator.Equal, intIDMesCierre, FilterType.Numeric)

            Dim objCI As New Cyrinex.Expertis.Business.Negocio.CierreInventario
            Dim dtSituaciOn As DataTable = objCI.Filter(Filter)

            ' A missing closing row is treated as nothing done yet: all flags are False and all
            ' boxes show NO.
            If Not dtSituaciOn Is Nothing AndAlso dtSituaciOn.Rows.Count > 0 Then
                mblnPropuestaCorrecta = dtSituaciOn.Rows(0)("PropuestaCorrecta")
                mblnCierreCerrado = dtSituaciOn.Rows(0)("Cerrado")
                mblnCierreContabilizado = dtSituaciOn.Rows(0)("Contabilizado")

                TxtPropuesta.Text = IIf(CBool(dtSituaciOn.Rows(0)("PropuestaCorrecta")), "SI", "NO")
                TxtCerrado.Text = IIf(CBool(dtSituaciOn.Rows(0)("Cerrado")), "SI", "NO")
                TxtContabilizado.Text = IIf(CBool(dtSituaciOn.Rows(0)("Contabilizado")), "SI", "NO")
            Else
                mblnPropuestaCorrecta = False
                mblnCierreCerrado = False
                mblnCierreContabilizado = False

                TxtPropuesta.Text = "NO"
                TxtCerrado.Text = "NO"
                TxtContabilizado.Text = "NO"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True only through an explicit Return True. Each failed check shows a message and
    ''' exits with the default False, and any action other than these three also yields False.
    ''' </summary>
    Private Function ValidarParametros() As Boolean

        Select Case mAction
            Case General.enumAction.Propuesta, General.enumAction.Cierre, General.enumAction.ContabilizarCierre

                ' Checks shared by all three actions, in order: year present, year not closed,
                ' period present.
                If [Global].Length(AdvEjercicio.Text) = 0 Then
                    ExpertisApp.GenerateMessage("El Ejercicio Contable es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Function
                ElseIf mblnEjercicioCerrado Then
                    ExpertisApp.GenerateMessage("El Ejercicio Contable está Cerrado. No es posible lanzar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Function
                ElseIf [Global].Length(AdvPeriodo.Text) = 0 Then
                    ExpertisApp.GenerateMessage("El Período de Cierre es obliglatorio", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Exit Function
                End If

                Dim intRes As DialogResult
                Select Case mAction
                    ' The proposal is refused once the closing is closed or posted. If a correct
                    ' proposal already exists, only a Yes answer proceeds, while No or Cancel fall
                    ' through to False.
                    Case General.enumAction.Propuesta
                        If mblnCierreCerrado Then
                            ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado. Para ejecutar de nuevo el proceso debe deshacer el cierre", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf [Global].Length(ULblDescPeriodo.Text) = 0 Then
                            ExpertisApp.GenerateMessage("La Fecha de Cierre es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf mblnCierreContabilizado Then
                            ExpertisApp.GenerateMessage("El Cierre de Inventario está Contabilizado. Para ejecutar de nuevo el proceso debe descontabilizar y deshacer el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf mblnPropuestaCorrecta Then
                            intRes = ExpertisApp.GenerateMessage("La propuesta de Cierre ya es correcta.¿Desea de todos modos realizar la propuesta de Cierre?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                            If intRes = DialogResult.Yes Then Return True
                        Else
                            Return True
                        End If

                    ' Closing needs a correct proposal and a date, and is refused if the closing
                    ' is already posted or closed.
                    Case General.enumAction.Cierre

                        If Not mblnPropuestaCorrecta Then
                            ExpertisApp.GenerateMessage("La propuesta de Cierre no es correcta", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf [Global].Length(ULblDescPeriodo.Text) = 0 Then
                            ExpertisApp.GenerateMessage("La Fecha de Cierre es obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf mblnCierreContabilizado Then
                            ExpertisApp.GenerateMessage("El Cierre de Inventario está Contabilizado. Para ejecutar de nuevo el proceso debe descontabilizar y deshacer el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf mblnCierreCerrado Then
                            ExpertisApp.GenerateMessage("El Cierre de Inventario está Cerrado. Para ejecutar de nuevo el proceso debe deshacer el cierre", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        Else
                            Return True
                        End If

                    ' Posting needs a closing that is closed and not yet posted; unlike the other
                    ' actions, no closing date is checked.
                    Case General.enumAction.ContabilizarCierre
                        If mblnCierreContabilizado Then
                            ExpertisApp.GenerateMessage("El Cierre de Inventario está Contabilizado. Para ejecutar de nuevo el proceso debe descontabilizar y deshacer el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        ElseIf Not mblnCierreCerrado Then
                            ExpertisApp.GenerateMessage("El Cierre no está cerrado", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Function
                        Else
                            Return True
                        End If

                End Select

        End Select

        ' Reached by the No or Cancel answer to the proposal question and by unhandled actions.
        Return False

    End Function

#Region "Events"

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it, so a failed validation closes the dialog
    ''' with Cancel rather than leaving it open for correction.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        If ValidarParametros() Then

            ' Concatenating String.Empty turns a Nothing text into an empty string.
            mstrEjercicio = AdvEjercicio.Text + String.Empty

            If [Global].Length(AdvPeriodo.Text) <> 0 Then
                ' The period text is expected to be numeric, such as the closing month chosen in
                ' the search box.
                mintPeriodo = CInt(AdvPeriodo.Text)
            End If

            If cboIncluirObsoletos.Visible Then
                ' Nz treats an empty combo as Si, so the obsolete items are included unless No is
                ' chosen explicitly.
                If [Global].Nz(cboIncluirObsoletos.Value, enumSiNo.Si) = enumSiNo.Si Then mblnMostrarObsoletos = True
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Compares against the year that came into the dialog, not the previous selection, because
    ''' mstrEjercicio changes only on OK. The status flags are not refreshed here.
    ''' </summary>
    Private Sub AdvEjercicio_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvEjercicio.SelectionChanged

        mblnEjercicioCerrado = e.Selected.Rows(0)("EjercicioCerrado")
        If e.Selected.Rows(0)("IDEjercicio") <> mstrEjercicio Then
            AdvPeriodo.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Limits the period search to periods of the chosen year; with no year selected, all periods
    ''' are listed.
    ''' </summary>
    Private Sub AdvPeriodo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPeriodo.SetPredefinedFilter

        If [Global].Length(AdvEjercicio.Text) > 0 Then e.Filter.Add("IDEjercicio", FilterOperator.Equal, AdvEjercicio.Text, FilterType.String)

    End Sub

    ''' <summary>
    ''' Refreshes the status flags for the newly selected period so that validation on OK uses that
    ''' period's closing row.
    ''' </summary>
    Private Sub AdvPeriodo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPeriodo.SelectionChanged

        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 AndAlso _
            [Global].Length(AdvEjercicio.Text) > 0 AndAlso [Global].Length(AdvPeriodo.Text) > 0 Then

            ' A period without FechaHasta is rejected before the status lookup and cleared, so
            ' accepting asks for a period instead of using the previous period's flags.
            If [Global].Length(e.Selected.Rows(0)("FechaHasta")) = 0 Then
                ExpertisApp.GenerateMessage("El Período seleccionado no es válido. La Fecha de Cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AdvPeriodo.Text = String.Empty
                AdvPeriodo.Focus()
                Exit Sub
            End If

            'Actualizamos el estado del Cierre
            SituacionCierre(AdvEjercicio.Text, e.Selected.Rows(0)("IDMesCierre"))

        End If

    End Sub

#End Region

End Class
