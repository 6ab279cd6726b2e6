' Collects cash-out movements for one point-of-sale terminal and hands them on for an accounting
' simulation. The caller sets the write-only properties before the form loads, because LoadForm
' reads them to seed the grid's column defaults, the header labels and the cash bank. The user
' fills rows in an initially empty grid, typing with the on-screen pad: EditingCell remembers the
' target column in FocusedControl and the pad's ACEPTAR button writes TxtInputData into it.
' Accepting saves every row, checks them all, registers the checks under a GUID and, if the
' validation view returns nothing, builds MSimInfo and closes with OK, after which the caller
' reads DataInfoConta. Holding Control overlays shortcut labels on the buttons and grid, and
' releasing it removes them.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Financiero
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Business

Public Class frmSalidaMovCajaTPV
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Atributos"

    ''' <summary>
    ''' Used as the default FechaApunte, as the header date and to pick the fiscal year of the
    ''' simulation, while account lookups use today's date instead, so the two years can differ.
    ''' </summary>
    Private MFecha As DateTime
    Private MIDOperario As String
    Private MDescOperario As String
    Private MIDCentroGestion As String
    Private MIDTPV As String
    ''' <summary>
    ''' Filled in LoadForm from the first matching cash payment method, and left Nothing when
    ''' neither lookup returns a row; it is copied into MSimInfo on accept.
    ''' </summary>
    Private MIDBancoPropio As String
    ''' <summary>
    ''' Created only after the validation in AccionContabilizar passes, so DataInfoConta returns
    ''' Nothing after Cancel, Escape, a No answer or a failed validation.
    ''' </summary>
    Private MSimInfo As DataSimulacionContableInfoCaja
    ''' <summary>
    ''' Both values are read once at load for today's date and later passed to PuntoPorCero when an
    ''' account code is typed.
    ''' </summary>
    Private MStrEjercicioActual As String
    Private MIntDigitosAuxiliar As Integer
    Private MIDCierre As Integer

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Write-only setters: the form keeps these values only for LoadForm and AccionContabilizar, so
    ''' each must be assigned before the form is shown.
    ''' </summary>
    Public WriteOnly Property Fecha() As DateTime
        Set(ByVal Value As DateTime)
            MFecha = Value
        End Set
    End Property
    Public WriteOnly Property IDOperario() As String
        Set(ByVal Value As String)
            MIDOperario = Value
        End Set
    End Property
    Public WriteOnly Property DescOperario() As String
        Set(ByVal Value As String)
            MDescOperario = Value
        End Set
    End Property
    Public WriteOnly Property IDCentroGestion() As String
        Set(ByVal Value As String)
            MIDCentroGestion = Value
        End Set
    End Property
    Public WriteOnly Property IDTPV() As String
        Set(ByVal Value As String)
            MIDTPV = Value
        End Set
    End Property
    Public WriteOnly Property IDCierre() As Integer
        Set(ByVal Value As Integer)
            MIDCierre = Value
        End Set
    End Property

    ''' <summary>
    ''' Meant to be read by the caller after the dialog returns OK, when it holds the simulation
    ''' GUID, fiscal year, bank, date and centre.
    ''' </summary>
    Public ReadOnly Property DataInfoConta() As DataSimulacionContableInfoCaja
        Get
            Return MSimInfo
        End Get
    End Property

#End Region

#Region "Procedimientos y Funciones del Usuario"

    ''' <summary>
    ''' Order matters: column defaults and the cash bank are set before the grid is bound, and the
    ''' fiscal year and digit count are loaded last for later account-code handling.
    ''' </summary>
    Private Sub LoadForm()
        ' IDOperario
        Me.GrdMovCaja.Columns("IDOperario").DefaultValue = Me.MIDOperario
        ' Fecha
        Me.GrdMovCaja.Columns("FechaApunte").DefaultValue = Me.MFecha
        ' Tipo de Movimiento
        Me.GrdMovCaja.Columns("IDTipoMovimiento").DropDown.SetDataBinding(EnumData.EnumView("enumTipoMovimientoCaja"), Nothing)
        ' The Egreso default is what makes an article search fill IDCContable from the purchase
        ' account unless the user changes the movement type.
        Me.GrdMovCaja.Columns("IDTipoMovimiento").DefaultValue = BusinessEnum.enumTipoMovimientoCaja.Egreso
        ' Centro de Gestión
        Me.GrdMovCaja.Columns("IDCentroGestion").DefaultValue = Me.MIDCentroGestion
        ' TPV
        Me.GrdMovCaja.Columns("IDTPV").DefaultValue = Me.MIDTPV
        ' Importe de la cuenta
        Me.GrdMovCaja.Columns("ImporteA").DefaultValue = 0
        ' Marcado de la contabilización como pendiente
        Me.GrdMovCaja.Columns("Contabilizado").DefaultValue = False
        ' Cierre
        Me.GrdMovCaja.Columns("IDCierre").DefaultValue = Me.MIDCierre

        Me.ULblCentroGestion.Text = Me.MIDCentroGestion
        Me.ULblTPV.Text = Me.MIDTPV
        Me.ULblFecha.Text = Me.MFecha
        Me.ULblOperario.Text = Me.MIDOperario
        Me.ULblDescOperario.Text = Me.MDescOperario

        '// Recuperamos los bancos propios
        Dim f As New Filter
        ' A terminal-specific default cash payment method (PredContado = 1, matched on IDMaquina)
        ' is preferred; only when none exists is the management centre's default used.
        f.Add(New StringFilterItem("IDMaquina", Me.MIDTPV))
        f.Add(New NumberFilterItem("PredContado", 1))
        Dim dt As DataTable = New PCCentroGestionFormaPago().Filter(f)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Only the first row is taken, so if several methods are marked as default, the row
            ' order decides the bank.
            Me.MIDBancoPropio = dt.Rows(0)("IDBancoPropio")
            Me.GrdMovCaja.Columns("IDBancoPropio").DefaultValue = Me.MIDBancoPropio
        Else
            'Lectura del banco propio por defecto, por Caja
            Dim f1 As New Filter
            f1.Add(New StringFilterItem("IDCentroGestion", Me.MIDCentroGestion))
            f1.Add(New NumberFilterItem("PredContado", 1))
            Dim dt1 As DataTable = New CentroGestionFormaPago().Filter(f1)
            If Not dt1 Is Nothing AndAlso dt1.Rows.Count > 0 Then
                Me.MIDBancoPropio = dt1.Rows(0)("IDBancoPropio")
                Me.GrdMovCaja.Columns("IDBancoPropio").DefaultValue = Me.MIDBancoPropio
            End If
        End If

        ' NoRowsFilterItem yields an empty table that still has the view's columns, so the grid
        ' opens blank but editable.
        Dim dtMovCaja As DataTable = New DataEngine().Filter("vControlCajaMovimientos", New NoRowsFilterItem)
        ' The check column is needed by AccionContabilizar, which checks every row and saves the
        ' checks on the server; it is hidden because the user never picks rows by hand.
        Me.GrdMovCaja.AddCheckColumnToDataSource(dtMovCaja)
        Me.GrdMovCaja.DataSource = dtMovCaja
        Me.GrdMovCaja.Columns("Expertis.Check").Visible = False

        ' Obtenemos el ejercicio contable
        Me.MStrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)
        ' Obtenemos los dígitos de las cuentas auxiliares
        Me.MIntDigitosAuxiliar = (New EjercicioContable).GetNDigitosAuxiliar(Me.MStrEjercicioActual)
    End Sub
    ''' <summary>
    ''' Saves, then asks for confirmation, validates on the server by process GUID, and only then
    ''' prepares the simulation data and closes the form.
    ''' </summary>
    Private Sub AccionContabilizar()
        Dim dt As DataTable
        Dim dc As New DiarioCaja

        dt = CType(Me.GrdMovCaja.DataSource, DataTable)
        ' The grid's changes are written through DiarioCaja before the question is asked, so they
        ' stay saved even if the user then answers No.
        dc.Update(dt)
        Me.GrdMovCaja.CheckAllRecords()
        dt = Me.GrdMovCaja.CheckedRecords
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea contabilizar los movimientos seleccionados?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The returned GUID identifies the checked set; it is used both as the IDProcess
                ' filter for validation and as GuidSimulacion.
                Dim guidSimulacion As Guid = Me.GrdMovCaja.SaveServerChecks
                Dim strGuidSimulacion As String = guidSimulacion.ToString

                ' que no intervendrán en el proceso de simulación
                dt = New DataEngine().Filter("CtlCIControlCajaContValidacion", New FilterItem("IDProcess", FilterOperator.Equal, strGuidSimulacion, FilterType.Guid))
                ' A single returned row stops the whole process; DialogResult is left unset, so
                ' the form stays open.
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    ExpertisApp.GenerateMessage("Existen movimientos seleccionados contabilizados o pertenecientes a un ejercicio cerrado que no intervendrán en el proceso.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Setteamos el DataSimulacionContableInfoCaja.
                MSimInfo = New DataSimulacionContableInfoCaja
                MSimInfo.GuidSimulacion = guidSimulacion
                ' The fiscal year here comes from MFecha, not today's date; for example, movements
                ' dated in a previous year yield that year's exercise.
                MsimInfo.IDEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, MFecha)
                MSimInfo.Caption = "Simulación Contable - Movimientos Caja -"
                MsimInfo.IDBancoPropio = Me.MIDBancoPropio

                MsimInfo.FechaApunte = Me.MFecha
                MSimInfo.IDCentroGestion = Me.MIDCentroGestion

                ' Setting DialogResult closes the modal form and signals the caller that
                ' DataInfoConta is ready.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Answering No closes the form as cancelled, although the rows were already saved
                ' above.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Guards AccionContabilizar against an empty grid; it returns False and informs the user when
    ''' RecordCount is 0.
    ''' </summary>
    Private Function CheckData() As Boolean
        If Me.GrdMovCaja.RecordCount = 0 Then
            ExpertisApp.GenerateMessage("No hay registros de salida de caja en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "Eventos del Formulario"

#End Region

#Region "Eventos de Controles"

    ''' <summary>
    ''' The Control branch runs on every KeyDown while Control is held, including key repeats, so
    ''' each overlay is added only when its host has no child controls yet.
    ''' </summary>
    Private Sub frmSalidaMovCajaTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.Modifiers
            Case Keys.Control
                ' Recorremos todos los botones en busca del tooltip con información acerca del atajo de teclado para dicho botón
                For Each objCtrl As System.Windows.Forms.Control In Me.PnlButtons.Controls
                    If TypeOf objCtrl Is UI.Button Then
                        ' A button with any child counts as already labelled, which is why panel
                        ' buttons must not carry controls of their own.
                        If objCtrl.Controls.Count = 0 Then
                            Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                            objCtrl.Controls.Add(lbl)
                            lbl.Text = CType(objCtrl, Cyrinex.Expertis.Engine.UI.Button).ToolTipText
                            lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                            lbl.BackColor = Color.White
                            lbl.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                            ' Centres the label in the button; for a 120x60 button and a 100x30
                            ' label the point is (10, 15), and odd differences give halves that
                            ' are rounded when the Point is built.
                            lbl.Location = New Point((objCtrl.Width / 2) - (lbl.Width / 2), (objCtrl.Height / 2) - (lbl.Height / 2))

                            lbl.BringToFront()
                        End If
                    End If
                Next

                ' ENTER (idem aceptar) del PAD
                With Me.btnOK
                    ' btnOK gets the same overlay, handled separately from the PnlButtons loop.
                    If .Controls.Count = 0 Then
                    Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                    .Controls.Add(lbl)
                    lbl.Text = .ToolTipText
                    lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                    lbl.BackColor = Color.White
                    lbl.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                    lbl.Location = New Point((.Width / 2) - (lbl.Width / 2), (.Height / 2) - (lbl.Height / 2))

                    lbl.BringToFront()
                    End If
                End With

                ' The grid label is found by type rather than by child count, so only one overlay
                ' with the grid's AccessibleDescription is ever added.
                Dim blnLabelFound As Boolean = False
                ' Sólo una vez
                For Each objCtrl As System.Windows.Forms.Control In Me.GrdMovCaja.Controls
                    If TypeOf objCtrl Is Cyrinex.Expertis.Engine.UI.Label Then
                        blnLabelFound = True
                        Exit For
                    End If
                Next

                If Not blnLabelFound Then
                    Dim lblRejilla As New Cyrinex.Expertis.Engine.UI.Label
                    With lblRejilla
                        Me.GrdMovCaja.Controls.Add(lblRejilla)
                        .Text = Me.GrdMovCaja.AccessibleDescription
                        .Font = New Font("Verdana", 30, FontStyle.Bold)
                        .BackColor = Color.White
                        .BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                        .Location = New Point((Me.GrdMovCaja.Width / 2) - (.Width / 2), (Me.GrdMovCaja.Height / 2) - (.Height / 2))

                        .BringToFront()
                    End With
                End If

        End Select

        ' Function keys are handled regardless of modifiers: F10 presses the pad's btnOK
        ' (ACEPTAR), F11 accepts the form, F12 cancels, and Escape cancels directly.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Case Keys.F10
                Me.btnOK.PerformClick()
            Case Keys.F11
                Me.BtnAceptar.PerformClick()
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
        End Select
    End Sub
    ''' <summary>
    ''' Overlays are removed only when the Control key itself is released, mirroring the Control
    ''' branch of KeyDown.
    ''' </summary>
    Private Sub frmSalidaMovCajaTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ' Quitamos las etiquetas en los botones
            For Each objCtrl As System.Windows.Forms.Control In Me.PnlButtons.Controls
                If TypeOf objCtrl Is Cyrinex.Expertis.Engine.UI.Button Then
                    ' Every child control is disposed, so these buttons must not hold children
                    ' of their own.
                    QuitarEtiquetas(objCtrl)
                End If
            Next
            QuitarEtiquetas(Me.btnOK)

            ' Quitamos la etiqueta de la rejilla
            If Me.GrdMovCaja.Controls.Count > 0 Then
                For Each objCtrl As System.Windows.Forms.Control In Me.GrdMovCaja.Controls
                    If TypeOf objCtrl Is Cyrinex.Expertis.Engine.UI.Label Then
                        ' Only the first label found is removed, matching the single label KeyDown
                        ' adds to the grid.
                        Me.GrdMovCaja.Controls.Remove(objCtrl)
                        QuitarEtiqueta(objCtrl)
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub
    Private Sub frmSalidaMovCajaTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadForm()
    End Sub
    ''' <summary>
    ''' Both checks always run, so a row missing both the amount and the account shows two messages
    ''' before the add is cancelled.
    ''' </summary>
    Private Sub GrdMovCaja_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdMovCaja.AddingRecord
        ' A blank amount and an amount of 0 are both rejected; OrElse keeps the numeric comparison
        ' from running on a blank value.
        If Length(Me.GrdMovCaja.GetValue("ImporteA")) = 0 OrElse Me.GrdMovCaja.GetValue("ImporteA") = 0 Then
            ExpertisApp.GenerateMessage("El Importe es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
        If Length(Me.GrdMovCaja.GetValue("IDCContable")) = 0 Then
            ExpertisApp.GenerateMessage("La Cuenta Contable es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If

        ' Setteamos el IDDiarioCaja
        Dim intIDDiarioCaja As Integer = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf DiarioCaja.ObtenerIDDiarioCaja, Nothing)
        Me.GrdMovCaja.SetValue("IDDiarioCaja", intIDDiarioCaja)
    End Sub
    ''' <summary>
    ''' Picking an article fills the account from its sales account for Ingreso or its purchase
    ''' account for Egreso; any other movement type leaves IDCContable unchanged.
    ''' </summary>
    Private Sub GrdMovCaja_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles GrdMovCaja.AdvSearchSelectionChanged
        Select Case e.Key
            Case "IDArticulo"
                If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                    Select Case Me.GrdMovCaja.GetValue("IDTipoMovimiento")
                        Case Business.BusinessEnum.enumTipoMovimientoCaja.Ingreso
                            Me.GrdMovCaja.SetValue("IDCContable", e.Selected.Rows(0)("CCVenta"))
                        Case Business.BusinessEnum.enumTipoMovimientoCaja.Egreso
                            Me.GrdMovCaja.SetValue("IDCContable", e.Selected.Rows(0)("CCCompra"))
                    End Select
                End If
        End Select
    End Sub
    Private Sub GrdMovCaja_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdMovCaja.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCContable"
                ' Ejercicio contable del día de hoy
                Dim strIDEjercicio As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)
                e.Filter.Add("IDEjercicio", FilterOperator.Equal, strIDEjercicio)
        End Select
    End Sub
    ''' <summary>
    ''' The bank and date columns are locked, and the check column is locked when Row is -1; the
    ''' Select below then decides which column the numeric pad will write to.
    ''' </summary>
    Private Sub GrdMovCaja_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdMovCaja.EditingCell
        ' Check
        If e.Column.Key = "Expertis.Check" Then
            If Me.GrdMovCaja.Row = -1 Then e.Cancel = True
        Else
            ' IDBancoPropio
            If e.Column.Key = "IDBancoPropio" Then
                e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                e.Cancel = True
            Else
                ' FechaApunte
                If e.Column.Key = "FechaApunte" Then
                    e.Cancel = True
                End If
            End If
        End If

        Select Case e.Column.Key
            Case "ImporteA", "DescApunte", "IDArticulo", "IDCContable"
                ' The pad starts from the cell's current value, or "0" when the cell is empty, so
                ' an amount of 12,5 appears as "12,5" ready to be edited.
                Me.TxtInputData.Text = Nz(Me.GrdMovCaja.GetValue(e.Column.Key), 0)
                Me.FocusedControl = e.Column.Key
            Case Else
                Me.FocusedControl = String.Empty
        End Select
    End Sub
    Private Sub GrdMovCaja_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdMovCaja.UpdatingCell
        ' Only non-empty account codes are passed to PuntoPorCero, together with the auxiliary
        ' digit count and fiscal year read at load.
        If e.Column.Key = "IDCContable" Then
            If Length(Nz(e.Value, String.Empty)) > 0 Then
                e.Value = CommonMembers.PuntoPorCero(e.Value, Me.MIntDigitosAuxiliar, Me.MStrEjercicioActual)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the grid column key the pad writes to; an empty value makes ACEPTAR do nothing.
    ''' </summary>
    Private FocusedControl As String = String.Empty

    Private Sub BtnNumPad_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles BtnNum0.Click, BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum4.Click, _
                    BtnNum5.Click, BtnNum6.Click, BtnNum7.Click, BtnNum8.Click, BtnNum9.Click, _
                    BtnClear.Click, BtnComa.Click, btnOK.Click, BtnSigno.Click, BtnClearE.Click, _
                    BtnBarra.Click

        ' Buttons are told apart by their Tag text, not by which control raised the event.
        Select Case CType(sender, UI.Button).Tag
            Case "1", "2", "3", _
                 "4", "5", "6", _
                 "7", "8", "9", _
                 "0", "*", ",", _
                 "-", "/"

                ' Digits and symbols are appended as typed; pressing 1, 2, comma and 5 builds
                ' "12,5".
                Me.TxtInputData.Text &= CType(sender, UI.Button).Tag

            Case "C"

                ' C removes one character, turning "12,5" into "12,"; on empty text it does
                ' nothing.
                If Me.TxtInputData.Text.Length > 0 Then _
                    Me.TxtInputData.Text = Microsoft.VisualBasic.Left(Me.TxtInputData.Text, Me.TxtInputData.Text.Length - 1)

            Case "CE"

                Me.TxtInputData.Text = String.Empty

            Case "ACEPTAR"
                ' The raw text is written into the remembered column of the current row, then
                ' focus returns to that column and the pad state is reset.
                If Me.GrdMovCaja.Row <> -1 AndAlso Me.FocusedControl.Length > 0 Then
                    Me.GrdMovCaja.SetValue(Me.FocusedControl, Me.TxtInputData.Text)
                    Me.GrdMovCaja.Focus()
                    Me.GrdMovCaja.Col = Me.GrdMovCaja.Columns(Me.FocusedControl).Index
                    Me.TxtInputData.Text = String.Empty
                    Me.FocusedControl = String.Empty
                End If
        End Select
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' CheckData runs first, so an empty grid never reaches the save and server validation.
        If Me.CheckData() Then Me.AccionContabilizar()
    End Sub
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Closing as cancelled leaves MSimInfo as it was, so the caller should read DataInfoConta
        ' only after an OK result.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
