' Dialog that collects a period range, a Cambio amount and an optional FechaCambio within one
' IDEjercicio. The caller sets IDEjercicio first, because both period lookups filter by it.
' Accepting validates the inputs, copies the control values into the fields and sets DialogResult
' to OK, after which the caller reads the properties.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI


Public Class frmAplicarCambio
    Inherits FormBase

    Protected mPeriodoDesde As Integer
    Protected mPeriodoHasta As Integer
    Protected mCambio As Double

    ''' <summary>
    ''' Read by both period search filters, so it must be set before either lookup is opened.
    ''' </summary>
    Protected mIDEjercicio As String

    ''' <summary>
    ''' Nullable so that "no date chosen" stays Nothing instead of holding a placeholder date.
    ''' </summary>
    Protected mFechaCambio As Date?

#Region "Parametros"

    Public Property PeriodoDesde() As Integer
        Get
            Return mPeriodoDesde
        End Get
        Set(ByVal Value As Integer)
            mPeriodoDesde = Value
        End Set
    End Property

    Public Property PeriodoHasta() As Integer
        Get
            Return mPeriodoHasta
        End Get
        Set(ByVal Value As Integer)
            mPeriodoHasta = Value
        End Set
    End Property

    Public Property Cambio() As Double
        Get
            Return mCambio
        End Get
        Set(ByVal Value As Double)
            mCambio = Value
        End Set
    End Property

    Public Property IDEjercicio() As String
        Get
            Return mIDEjercicio
        End Get
        Set(ByVal Value As String)
            mIDEjercicio = Value
        End Set
    End Property

    Public Property FechaCambio() As Date?
        Get
            Return mFechaCambio
        End Get
        Set(ByVal Value As Date?)
            mFechaCambio = Value
        End Set
    End Property

#End Region

#Region "Filtros predefinidos de la Búsqueda Avanzada"

    ''' <summary>
    ''' Restricts the Desde lookup to periods of mIDEjercicio. The Hasta handler applies the same
    ''' filter, so both ends come from one IDEjercicio.
    ''' </summary>
    Protected Overridable Sub AdvPeriodoD_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvPeriodoD.SetPredefinedFilter

        e.Filter.Add(New StringFilterItem("IDEjercicio", mIDEjercicio))

    End Sub

    Protected Overridable Sub AdvPeriodoH_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvPeriodoH.SetPredefinedFilter

        e.Filter.Add(New StringFilterItem("IDEjercicio", mIDEjercicio))

    End Sub

#End Region

#Region "Botones"

    Protected Overridable Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' On failed validation DialogResult stays unset, so the dialog remains open for
        ' correction.
        If ValidarDatos() Then
            mPeriodoDesde = AdvPeriodoD.Value
            mPeriodoHasta = AdvPeriodoH.Value
            mCambio = nbxCambioAplicar.Value
            ' An empty date box becomes DateTime.MinValue through Nz, so FechaCambio keeps its
            ' previous value rather than being cleared.
            If Nz(cbxFechaCambio.Value, DateTime.MinValue) <> DateTime.MinValue Then
                Me.FechaCambio = cbxFechaCambio.Value
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Protected Overridable Function ValidarDatos() As Boolean

        ' Every check runs even after an earlier failure, so one click can show up to three
        ' messages.
        ValidarDatos = True

        If Length(AdvPeriodoD.Value) = 0 Then
            ValidarDatos = False
            ExpertisApp.GenerateMessage("Debe indicar un Período desde.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
        End If

        If Length(AdvPeriodoH.Value) = 0 Then
            ValidarDatos = False
            ExpertisApp.GenerateMessage("Debe indicar un Período hasta.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
        End If

        ' Nz turns a missing value into 0, so both an empty box and an explicit 0 are rejected.
        If Nz(nbxCambioAplicar.Value, 0) = 0 Then
            ValidarDatos = False
            ExpertisApp.GenerateMessage("Debe indicar el cambio a aplicar.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
        End If

    End Function

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Leaves all fields untouched, so the caller still sees its own previous values.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

#End Region

End Class
