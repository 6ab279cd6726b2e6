' Maintenance form for fixed assets built on SimpleMnto. On load it locks the asset ID box and
' adds a form action that asks for confirmation, collects a new state and date in a dialog, and
' sends them with the current asset ID to a business task, then reloads the record if it succeeds.
' After each navigation it sums three element columns of the grid into the total boxes.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoInmovilizado
    Inherits SimpleMnto

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region

#Region "Declaraciones"
    Private Sub LoadForm()

        ' The ID box is read-only on this form.
        Me.NoEditableControls.Add(Me.TxtIDInmov)

        FormActions.Add("Cambio de condiciones", AddressOf Me.AccionCambioCondicion, ExpertisApp.GetIcon("briefcase_into.ico", Nothing))

    End Sub

    'Cambio de condiciones de los inmovilizados
    Private Sub AccionCambioCondicion()
        Dim frmCambio As frmCambioCondicion
        Dim datosCambioCondiciones As Negocio.Inmovilizado.DatosCambioCondiciones
        Dim exists As Boolean


        ' Answering No ends here, before the dialog is created.
        exists = Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se va a proceder a actualizar el estado y la fecha inicio amortización de todos los elementos del inmovilizado. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes

        If exists Then

            frmCambio = New frmCambioCondicion

            ' If the dialog is cancelled, no business call is made, but the dialog is still
            ' disposed below.
            exists = frmCambio.ShowDialog = Windows.Forms.DialogResult.OK

            If exists Then

                datosCambioCondiciones = New Negocio.Inmovilizado.DatosCambioCondiciones()

                datosCambioCondiciones.IDInmovilizado = Me.TxtIDInmov.Text
                datosCambioCondiciones.IDEstado = frmCambio.Estado
                datosCambioCondiciones.Fecha = frmCambio.Fecha

                ' ExecuteTask runs CambiarCondiciones with this data and returns its Boolean
                ' result. False is reported to the user as a cancellation.
                exists = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Negocio.Inmovilizado.DatosCambioCondiciones, Boolean)(AddressOf Negocio.Inmovilizado.CambiarCondiciones, datosCambioCondiciones)

                If exists Then
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    ' Requery reloads the record so the form shows the updated state and date.
                    Me.Requery.InvokeOnClick()
                Else
                    ExpertisApp.GenerateMessage("El proceso ha sido cancelado, el inmovilizado ya ha comenzado su amortización.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If

            ' The dialog is disposed whether it returned OK or not.
            frmCambio.Dispose()

        End If

    End Sub

    Private Sub CalcularTotales()

        ' Each total is a Sum over the named grid column, so rows holding 100 and 250 give 350.
        Me.NtbTotalValorTotalElemA.Value = Me.GridElementos.GetTotal(Me.GridElementos.Columns("ValorTotalElementoA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.NtbTotalValorAmortElemA.Value = Me.GridElementos.GetTotal(Me.GridElementos.Columns("ValorAmortizadoElementoA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.NtbValorNetoContElemA.Value = Me.GridElementos.GetTotal(Me.GridElementos.Columns("ValorNetoContableElementoA"), Janus.Windows.GridEX.AggregateFunction.Sum)

    End Sub

#End Region

#Region "Eventos del formulario"

    Private Sub MntoInmovilizado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub

    Private Sub MntoInmovilizado_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        ' Totals are recalculated after every navigation so they match the current record's
        ' elements.
        Me.CalcularTotales()

    End Sub

#End Region
End Class
