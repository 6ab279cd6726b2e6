' Shows a dialog that edits the revaluation data of one element held in a DataRow that the caller
' supplies through Datos, with FechaUltAmort setting the earliest date allowed. On load, the
' current values from the row fill read-only fields, and one lookup table of amortization types
' fills all three type combos. The copy buttons move current values into the editable controls.
' Accept validates the controls, asks before overwriting an existing revaluation for the same
' element and date, then writes the new values straight into the caller's row and exposes the
' chosen date through FechaRevalorizacion. Option Compare Text makes the Select Case matches on
' control names case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

#End Region

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1001")> _
Public Class frmCambios
    Inherits FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Campos "

    ''' <summary>
    ''' Caller's row, edited in place: nothing is copied, so the caller sees changes as soon as
    ''' GrabarDatos writes them.
    ''' </summary>
    Dim DrDatos As DataRow
    ''' <summary>
    ''' Lower bound and starting value for the revaluation date.
    ''' </summary>
    Dim DteFechaUltAmort As Date
    ''' <summary>
    ''' Written only by GrabarDatos, so it keeps the default Date if the user cancels or declines
    ''' the overwrite.
    ''' </summary>
    Dim DteFechaReval As Date

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Must be set before the form is shown, because the Load handler reads the row at once.
    ''' </summary>
    Property Datos() As DataRow
        Get
            Datos = DrDatos
        End Get
        Set(ByVal Value As DataRow)
            DrDatos = Value
        End Set
    End Property

    ReadOnly Property FechaRevalorizacion() As Date
        Get
            FechaRevalorizacion = DteFechaReval
        End Get
    End Property

    ''' <summary>
    ''' Must be set before showing the form, since LoadData copies it into the date control.
    ''' </summary>
    WriteOnly Property FechaUltAmort() As Date
        Set(ByVal Value As Date)
            DteFechaUltAmort = Value
        End Set
    End Property
#End Region

#Region " Validaciones "
    Private Sub LoadData()

        ' The current-value boxes are filled only when the column has length, so otherwise they
        ' keep their designer value.
        If Length(DrDatos("ValorTotalRevalElementoA")) > 0 Then NtbValorTotalRevalActual.Value = DrDatos("ValorTotalRevalElementoA")
        If Length(DrDatos("ValorResidualA")) > 0 Then NtbValorResidualActual.Value = DrDatos("ValorResidualA")

        TxtIdTipoAmortActual.Text = DrDatos("IDCodigoAmortizacionContable").ToString
        TxtIDTipoAmortTecnicaActual.Text = DrDatos("IDCodigoAmortizacionTecnica").ToString
        TxtIDTipoAmortFiscalActual.Text = DrDatos("IDCodigoAmortizacionFiscal").ToString

        Dim dt As DataTable
        ' A single query with no filter supplies the IDTipoAmortizacion and DescTipoAmortizacion
        ' columns that the ValueChanged handler searches.
        dt = New TipoAmortizacionCabecera().Filter(CType(Nothing, IFilter), Nothing, "IDTipoAmortizacion,DescTipoAmortizacion")
        CmbTipoAmort.DataSource = dt
        CmbTipoAmortTecnica.DataSource = dt
        CmbTipoAmortFiscal.DataSource = dt

        ' Equal to the lower bound, so the date check in ClbFechaReval_ValueChanged passes on
        ' load.
        ClbFechaReval.Value = DteFechaUltAmort
        ClbFechaReval.Text = CStr(DteFechaUltAmort)

        ChkPorMeses.Checked = DrDatos("PorMeses")

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, so the user sees only one message per
    ''' click. NotInList rejects text typed into a combo that matches no list entry.
    ''' </summary>
    Private Function VerificarData() As Boolean

        'Verifica Nulls
        If Length(Me.NtbValorTotalReval.Value) = 0 Then
            ExpertisApp.GenerateMessage("El valor total de revalorizacion es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Length(Me.NtbValorResidual.Value) = 0 Then
            ExpertisApp.GenerateMessage("El valor residual es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Length(Me.CmbTipoAmort.Value) = 0 OrElse Me.CmbTipoAmort.NotInList = True Then
            ExpertisApp.GenerateMessage("El tipo de amortizacion contable es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(Me.CmbTipoAmortTecnica.Value) = 0 OrElse Me.CmbTipoAmortTecnica.NotInList = True Then
            ExpertisApp.GenerateMessage("El tipo de amortizacion tecnica es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If Length(Me.CmbTipoAmortFiscal.Value) = 0 OrElse Me.CmbTipoAmortFiscal.NotInList = True Then
            ExpertisApp.GenerateMessage("El tipo de amortizacion fiscal es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Length(Me.ClbFechaReval.Value) = 0 Then
            ExpertisApp.GenerateMessage("La fecha de revalorizacion es un dato obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True
    End Function

    Private Sub GrabarDatos()

        Dim dt As DataTable

        ' Looks for a revaluation already recorded for this element on the chosen date.
        Dim ff As New Filter
        ff.Add("IDElemento", FilterOperator.Equal, DrDatos("IDElemento"), FilterType.Numeric)
        ff.Add("FechaRevalorizacion", FilterOperator.Equal, ClbFechaReval.Value, FilterType.DateTime)

        dt = New ElementoRevalorizacion().Filter(ff)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' The date and a line break are passed as extra arguments that GenerateMessage uses in
            ' the message text. Answering No sets DialogResult to No before closing, which
            ' cmdAceptar_Click checks so that it does not turn the result into OK. The row is left
            ' unchanged in that case.
            If ExpertisApp.GenerateMessage("¿Existe una revalorización para la Fecha: |.|¿Desea actualizar la ultima revalorización con los datos actuales.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, CDate(ClbFechaReval.Value).ToShortDateString, vbCrLf) = System.Windows.Forms.DialogResult.No Then
                Me.DialogResult = System.Windows.Forms.DialogResult.No
                Me.Close()
                Exit Sub
            End If
        End If

        DrDatos("ValorResidualA") = CDbl(Me.NtbValorResidual.Value)

        DrDatos("ValorTotalRevalElementoA") = CDbl(Me.NtbValorTotalReval.Value)

        ' Net book value is the total minus the amortized amount (null counts as 0) minus the
        ' residual. For example, 10000 - 2500 - 1000 = 6500. It must run after the two assignments
        ' above so that it uses the new total and residual.
        DrDatos("ValorNetoContableElementoA") = DrDatos("ValorTotalRevalElementoA") - Nz(DrDatos("ValorAmortizadoElementoA"), 0) - DrDatos("ValorResidualA")

        DrDatos("IDCodigoAmortizacionContable") = Me.CmbTipoAmort.Value
        DrDatos("IDCodigoAmortizacionTecnica") = Me.CmbTipoAmortTecnica.Value
        DrDatos("IDCodigoAmortizacionFiscal") = Me.CmbTipoAmortFiscal.Value

        DrDatos("FechaUltimaRevalorizacion") = Me.ClbFechaReval.Value
        ' Keeps the saved date for the caller to read through FechaRevalorizacion after the dialog
        ' closes.
        DteFechaReval = CDate(Me.ClbFechaReval.Value)

        DrDatos("PorMeses") = ChkPorMeses.Checked

    End Sub

#End Region

    Private Sub frmCambios_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    ''' <summary>
    ''' One handler serves six buttons and picks the action by control Name, so renaming a button in
    ''' the designer silently turns its click into a no-op. BtnMover copies the total, the residual
    ''' and all three types, but not the date or PorMeses.
    ''' </summary>
    Private Sub BtnMover_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles BtnMover.Click, BtnValorResidual.Click, BtnTipoAmort.Click, BtnTipoAmortTecnica.Click, _
    BtnTipoAmortFiscal.Click, BtnValorTotal.Click
        Dim index As String = DirectCast(eventSender, Button).Name
        Select Case index
            Case "BtnMover"
                NtbValorTotalReval.Value = NtbValorTotalRevalActual.Value
                NtbValorResidual.Value = NtbValorResidualActual.Value
                CmbTipoAmort.Value = TxtIdTipoAmortActual.Text
                CmbTipoAmortTecnica.Value = TxtIDTipoAmortTecnicaActual.Text
                CmbTipoAmortFiscal.Value = TxtIDTipoAmortFiscalActual.Text
            Case "BtnValorTotal"
                NtbValorTotalReval.Value = NtbValorTotalRevalActual.Value
            Case "BtnValorResidual"
                NtbValorResidual.Value = NtbValorResidualActual.Value
            Case "BtnTipoAmort"
                CmbTipoAmort.Value = TxtIdTipoAmortActual.Text
            Case "BtnTipoAmortTecnica"
                CmbTipoAmortTecnica.Value = TxtIDTipoAmortTecnicaActual.Text
            Case "BtnTipoAmortFiscal"
                CmbTipoAmortFiscal.Value = TxtIDTipoAmortFiscalActual.Text
        End Select
    End Sub

    ''' <summary>
    ''' Shows the description of the selected amortization type in the label that belongs to the
    ''' combo that changed.
    ''' </summary>
    Private Sub CmbIdTiposAmortizacion_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbTipoAmort.ValueChanged, CmbTipoAmortFiscal.ValueChanged, CmbTipoAmortTecnica.ValueChanged
        Dim cmb As ComboBox = DirectCast(eventSender, ComboBox)

        ' Placeholder: if the combo name matches no case, the text goes to this label, which is
        ' not on the form.
        Dim lbl As New UnderLineLabel

        Select Case cmb.Name
            Case "CmbTipoAmort"
                lbl = ULblTipoAmort
            Case "CmbTipoAmortFiscal"
                lbl = ULblTipoAmortFiscal
            Case "CmbTipoAmortTecnica"
                lbl = ULblTipoAmortTecnica
        End Select

        If Not cmb.Value Is Nothing AndAlso Not cmb.Value Is System.DBNull.Value Then

            Dim dt As DataTable = CType(CType(eventSender, ComboBox).DataSource, DataTable)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' Single quotes are doubled so that the value stays a valid DataTable.Select
                ' string literal. For example, A'1 becomes 'A''1'.
                Dim drs As DataRow() = dt.Select("IDTipoAmortizacion='" & Replace(CStr(cmb.Value), "'", "''") & "'")
                If drs.Length > 0 Then lbl.Text = drs(0)("DescTipoAmortizacion") Else lbl.Text = String.Empty
            Else
                lbl.Text = String.Empty
            End If
        Else
            lbl.Text = String.Empty
        End If
    End Sub

    Private Sub ClbFechaReval_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClbFechaReval.ValueChanged
        ' A date earlier than the last amortization is rejected and reset to that date. The reset
        ' value passes this check, so the reset ends here.
        If Me.ClbFechaReval.Value < DteFechaUltAmort Then
            ExpertisApp.GenerateMessage("Fecha no válida. Anterior a la fecha de la última Amortización.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.ClbFechaReval.Value = DteFechaUltAmort
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles BtnAceptar.Click

        If VerificarData() = True Then
            GrabarDatos()
            ' Setting DialogResult on a modal form closes it. When validation fails, nothing is
            ' set and the dialog stays open for correction.
            If Me.DialogResult <> System.Windows.Forms.DialogResult.No Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub BtnCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnCancelar.Click
        ' The row is untouched, because values are written only by GrabarDatos.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


#End Region

End Class
