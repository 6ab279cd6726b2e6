' Runs a dialog that takes a partial write-off of an element's purchase and revaluation value and
' works out how much of its amortization goes with it. The caller must set DatosBaja with a
' FilaActual row before the form loads, because the Load handler reads that row to fill the
' current values. When the user leaves the write-off amount field, the amortization share and the
' remaining values are recomputed. Accept runs VerificarDatos and only then GrabarDatos, which
' writes the results into the structure. The caller reads DatosBaja after the dialog returns OK.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class frmBajaParcial
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " VARIABLES "
    ''' <summary>
    ''' The caller supplies FilaActual; GrabarDatos fills every other field. The fields ending in B
    ''' hold the same amounts converted to currency B.
    ''' </summary>
    Public Structure DataBajaParcial
        Public FilaActual As DataRow
        Public FechaBaja As Date
        Public IDEjercicio As String
        Public ValorCompraRevalBaja As Double
        Public ValorAmortBaja As Double
        Public ValorCompraRevalBajaB As Double
        Public ValorAmortBajaB As Double
        Public ValorCompraNuevo As Double
        Public ValorAmortizadoNuevo As Double
    End Structure

    ''' <summary>
    ''' Being a structure, this is copied on each read of DatosBaja, so the caller must read the
    ''' property again after the dialog closes to see the results.
    ''' </summary>
    Dim MDataBajaParcial As DataBajaParcial

#End Region

#Region " CONSTRUCTORES "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " PROPIEDADES "

    Public Property DatosBaja() As DataBajaParcial
        Get
            Return MDataBajaParcial
        End Get
        Set(ByVal Value As DataBajaParcial)
            MDataBajaParcial = Value
        End Set
    End Property
#End Region

#Region " FUNCIONES PRIVADAS "

    Private Sub LoadForm()
        ' The current value is the total revalued value minus the residual value, so 10000 and
        ' 1000 give 9000; the new value starts the same because the write-off starts at zero.
        NtbVCRactual.Value = MDataBajaParcial.FilaActual("ValorTotalRevalElementoA") - MDataBajaParcial.FilaActual("ValorResidualA")
        NtbVCRbaja.Value = 0
        NtbVCRnuevo.Value = MDataBajaParcial.FilaActual("ValorTotalRevalElementoA") - MDataBajaParcial.FilaActual("ValorResidualA")

        NtbVAactual.Value = MDataBajaParcial.FilaActual("ValorAmortizadoElementoA")
        ClbFechaUltAmortizacion.Value = MDataBajaParcial.FilaActual("FechaUltimaContabilizacion")
        ' The write-off date defaults to the last posting date, so the date checks in
        ' VerificarDatos pass unless the user changes it.
        ClbFechaBaja.Value = MDataBajaParcial.FilaActual("FechaUltimaContabilizacion")
    End Sub

    Private Sub ValidarCantidadBaja()
        Dim dtMonedaA As DataTable
        Dim dtMonedaB As DataTable

        dtMonedaA = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaA, Nothing)
        dtMonedaB = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaB, Nothing)

        Me.NtbVCRnuevo.Value = Me.NtbVCRactual.Value - Me.NtbVCRbaja.Value

        ' The amortization written off is proportional to the share of value written off, rounded
        ' to currency A's decimals: a current value of 9000, amortization of 3000 and a write-off
        ' of 1500 give 1500*3000/9000 = 500, leaving 2500.
        Me.NtbVAbaja.Value = [Global].xRound((Me.NtbVCRbaja.Value * Me.NtbVAactual.Value) / Me.NtbVCRactual.Value, dtMonedaA.Rows(0)("NdecimalesImp"))
        Me.NtbVAnuevo.Value = Me.NtbVAactual.Value - Me.NtbVAbaja.Value
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows its message and returns
    ''' False, so the dialog stays open.
    ''' </summary>
    Private Function VerificarDatos() As Boolean
        Dim dtEjercicio As DataTable
        'Comprobaciones
        If NtbVCRbaja.Value = 0 Then
            ExpertisApp.GenerateMessage("Debe establecer un valor de baja.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Writing off exactly the current value is allowed; only a larger amount is rejected.
        If NtbVCRbaja.Value > NtbVCRactual.Value Then
            ExpertisApp.GenerateMessage("El valor de baja no puede ser mayor que el valor de compra actual", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If [Global].Length(ClbFechaBaja.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe establecer la fecha de baja.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If [Global].Length(MDataBajaParcial.FilaActual("FechaUltimaContabilizacion")) = 0 Then
            ExpertisApp.GenerateMessage("Antes de dar de baja, se debe amortizar el elemento", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            If ClbFechaUltAmortizacion.Value <> ClbFechaBaja.Value Then
                ' A write-off dated after the last amortization is accepted only when the element
                ' is fully amortized, for example a value of 9000 with 9000 amortized.
                If ClbFechaUltAmortizacion.Value < ClbFechaBaja.Value Then
                    If NtbVCRactual.Value <> NtbVAactual.Value Then
                        ExpertisApp.GenerateMessage("Antes de dar de baja, se debe amortizar el elemento hasta la fecha: |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CDate(ClbFechaBaja.Value).ToShortDateString)
                        Return False
                    End If
                ElseIf ClbFechaUltAmortizacion.Value > ClbFechaBaja.Value Then
                    ExpertisApp.GenerateMessage("La fecha de baja no puede ser anterior a la fecha de última amortización. El proceso se ha cancelado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        End If

        If [Global].Length(AdvEjercicio.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un ejercicio contable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' The chosen fiscal year must exist, and the write-off date must fall inside its
        ' FechaDesde to Fechahasta range, both ends included.
        Dim EjeContable As New Business.Financiero.EjercicioContable
        dtEjercicio = EjeContable.SelOnPrimaryKey(AdvEjercicio.Value)

        If Not dtEjercicio Is Nothing AndAlso dtEjercicio.Rows.Count > 0 Then
            If Not (ClbFechaBaja.Value >= dtEjercicio.Rows(0).Item("FechaDesde") _
                AndAlso ClbFechaBaja.Value <= dtEjercicio.Rows(0).Item("Fechahasta")) Then
                ExpertisApp.GenerateMessage("La fecha de baja no pertenece al ejercicio seleccionado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir un Ejercicio Contable correcto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub GrabarDatos()
        Dim dtMonedaA As DataTable
        Dim dtMonedaB As DataTable
        Dim CambioVal As Double

        dtMonedaA = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaA, New Object)
        dtMonedaB = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaB, New Object)

        MDataBajaParcial.FechaBaja = Me.ClbFechaBaja.Value
        MDataBajaParcial.IDEjercicio = Me.AdvEjercicio.Value
        MDataBajaParcial.ValorAmortBaja = Me.NtbVAbaja.Value
        MDataBajaParcial.ValorCompraRevalBaja = Me.NtbVCRbaja.Value

        ' A zero exchange rate is treated as 1 so the division below cannot fail, and the B
        ' amounts then equal the A amounts.
        If dtMonedaB.Rows(0)("CambioA") = 0 Then
            CambioVal = 1
        Else
            CambioVal = dtMonedaB.Rows(0)("CambioA")
        End If

        ' Each B amount is the A amount divided by the rate and rounded to currency B's decimals,
        ' so 500 at a rate of 2 gives 250.
        MDataBajaParcial.ValorAmortBajaB = [Global].xRound((MDataBajaParcial.ValorAmortBaja / CambioVal), dtMonedaB.Rows(0)("NdecimalesImp"))
        MDataBajaParcial.ValorCompraRevalBajaB = [Global].xRound((MDataBajaParcial.ValorCompraRevalBaja / CambioVal), dtMonedaB.Rows(0)("NdecimalesImp"))

        ' The new values come from the last recalculation by ValidarCantidadBaja, not from a fresh
        ' one.
        MDataBajaParcial.ValorCompraNuevo = Me.NtbVCRnuevo.Value
        MDataBajaParcial.ValorAmortizadoNuevo = Me.NtbVAnuevo.Value
    End Sub

#End Region

#Region " EVENTOS "

    Private Sub FrmBajaParcial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub

    ''' <summary>
    ''' This keeps the write-off amount, the amortization share and the new values in step each time
    ''' the amount field loses focus.
    ''' </summary>
    Private Sub NtbVCRbaja_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbVCRbaja.Validated
        ValidarCantidadBaja()
    End Sub

    Private Sub ClbFechaBaja_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaBaja.Validated
        ' With no last amortization date, the write-off date is copied into it; the
        ' amortization check in VerificarDatos reads the stored row value instead.
        If [Global].Length(ClbFechaUltAmortizacion.Value) = 0 Then
            ClbFechaUltAmortizacion.Value = ClbFechaBaja.Value
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If VerificarDatos() Then
            GrabarDatos()
            ' Setting DialogResult closes a form shown with ShowDialog and tells the caller the
            ' structure now holds the results.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
