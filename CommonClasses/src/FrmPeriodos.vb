''' <summary>
''' The planning of an asset of a preventive maintenance plan. The caller passes the plan and the
''' asset (for display), the last work order, and the values of the asset's line: whether its work
''' orders are planned by date or by counter (Contador); by date, the range of dates, every how many
''' days, weeks, months or years (Periodo, TipoPeriodo) and the weekdays excluded (DiasSemana, Monday
''' first); by counter, the counter and its interval with the minimum and maximum period; and whether
''' the maintenance is compulsory, is planned and the criterion. The user edits them and on Aceptar
''' (after checking them) the caller reads them back.
''' </summary>
Public Class FrmPeriodos

    Private mDiasSemana(6) As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mDiasSemana(5) = True
        mDiasSemana(6) = True
        Me.DiasSemana = mDiasSemana.Clone()
        Me.cboTipoPeriodo.Items.AddRange(New Object() {"Días", "Semanas", "Meses", "Años"})
        For Each valor As Object In [Enum].GetValues(GetType(emumpaCriterioPlanificaion))
            Me.cboCriterio.Items.Add(valor)
        Next
        Me.Contador = enumpaContadorFecha.Fecha
        Me.Criterio = emumpaCriterioPlanificaion.Frecuencia
    End Sub

#Region " Propiedades "

    Public Property IDPreventivo() As String
        Get
            Return Me.txtIDPreventivo.Text
        End Get
        Set(ByVal Value As String)
            Me.txtIDPreventivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescPreventivo() As String
        Get
            Return Me.lblDescPreventivo.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescPreventivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property IDActivo() As String
        Get
            Return Me.txtIDActivo.Text
        End Get
        Set(ByVal Value As String)
            Me.txtIDActivo.Text = Value & String.Empty
        End Set
    End Property

    Public Property DescActivo() As String
        Get
            Return Me.lblDescActivo.Text
        End Get
        Set(ByVal Value As String)
            Me.lblDescActivo.Text = Value & String.Empty
        End Set
    End Property

    ''' <summary>The last work order made for the asset (shown only).</summary>
    Public Property NROTUltimaIntervencion() As String
        Get
            Return Me.lblNROT.Text
        End Get
        Set(ByVal Value As String)
            Me.lblNROT.Text = Value & String.Empty
        End Set
    End Property

    Public Property FechaIni() As Date
        Get
            If IsDate(Me.clbFechaIni.Value) Then Return CDate(Me.clbFechaIni.Value)
            Return Date.Today
        End Get
        Set(ByVal Value As Date)
            Me.clbFechaIni.Value = Value
        End Set
    End Property

    Public Property FechaFin() As Date
        Get
            If IsDate(Me.clbFechaFin.Value) Then Return CDate(Me.clbFechaFin.Value)
            Return FechaIni
        End Get
        Set(ByVal Value As Date)
            Me.clbFechaFin.Value = Value
        End Set
    End Property

    ''' <summary>Every how many units of TipoPeriodo a work order is due.</summary>
    Public Property Periodo() As Integer
        Get
            Return CInt([Global].Nz(Me.ntxPeriodo.Value, 0))
        End Get
        Set(ByVal Value As Integer)
            Me.ntxPeriodo.Value = Value
        End Set
    End Property

    ''' <summary>0 days, 1 weeks, 2 months, 3 years; -1 when none is chosen.</summary>
    Public Property TipoPeriodo() As Integer
        Get
            Return Me.cboTipoPeriodo.SelectedIndex
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 AndAlso Value < Me.cboTipoPeriodo.Items.Count Then
                Me.cboTipoPeriodo.SelectedIndex = Value
            Else
                Me.cboTipoPeriodo.SelectedIndex = -1
            End If
        End Set
    End Property

    ''' <summary>The weekdays excluded, Monday (0) to Sunday (6).</summary>
    Public Property DiasSemana() As Boolean()
        Get
            mDiasSemana(0) = Me.chkLunes.Checked
            mDiasSemana(1) = Me.chkMartes.Checked
            mDiasSemana(2) = Me.chkMiercoles.Checked
            mDiasSemana(3) = Me.chkJueves.Checked
            mDiasSemana(4) = Me.chkViernes.Checked
            mDiasSemana(5) = Me.chkSabado.Checked
            mDiasSemana(6) = Me.chkDomingo.Checked
            Return mDiasSemana
        End Get
        Set(ByVal Value As Boolean())
            If Value Is Nothing Then Exit Property
            For i As Integer = 0 To Math.Min(6, Value.Length - 1)
                mDiasSemana(i) = Value(i)
            Next
            Me.chkLunes.Checked = mDiasSemana(0)
            Me.chkMartes.Checked = mDiasSemana(1)
            Me.chkMiercoles.Checked = mDiasSemana(2)
            Me.chkJueves.Checked = mDiasSemana(3)
            Me.chkViernes.Checked = mDiasSemana(4)
            Me.chkSabado.Checked = mDiasSemana(5)
            Me.chkDomingo.Checked = mDiasSemana(6)
        End Set
    End Property

    Public Property Obligatorio() As Boolean
        Get
            Return Me.chkObligatorio.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkObligatorio.Checked = Value
        End Set
    End Property

    Public Property Planificar() As Boolean
        Get
            Return Me.chkPlanificar.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkPlanificar.Checked = Value
        End Set
    End Property

    Public Property Criterio() As emumpaCriterioPlanificaion
        Get
            If Me.cboCriterio.SelectedItem Is Nothing Then Return emumpaCriterioPlanificaion.Frecuencia
            Return CType(Me.cboCriterio.SelectedItem, emumpaCriterioPlanificaion)
        End Get
        Set(ByVal Value As emumpaCriterioPlanificaion)
            Me.cboCriterio.SelectedItem = Value
        End Set
    End Property

    ''' <summary>The counter the work orders follow when planned by counter.</summary>
    Public Property ContadorPrev() As String
        Get
            Return Me.txtContadorPrev.Text
        End Get
        Set(ByVal Value As String)
            Me.txtContadorPrev.Text = Value & String.Empty
        End Set
    End Property

    ''' <summary>Counter units between work orders; DBNull when not given.</summary>
    Public Property Intervalo() As Object
        Get
            Return ValorNumerico(Me.ntxIntervalo.Value)
        End Get
        Set(ByVal Value As Object)
            Me.ntxIntervalo.Value = ValorNumerico(Value)
        End Set
    End Property

    Public Property PeriodoMax() As Object
        Get
            Return ValorNumerico(Me.ntxPeriodoMax.Value)
        End Get
        Set(ByVal Value As Object)
            Me.ntxPeriodoMax.Value = ValorNumerico(Value)
        End Set
    End Property

    Public Property PeriodoMin() As Object
        Get
            Return ValorNumerico(Me.ntxPeriodoMin.Value)
        End Get
        Set(ByVal Value As Object)
            Me.ntxPeriodoMin.Value = ValorNumerico(Value)
        End Set
    End Property

    ''' <summary>Planned by counter or by date.</summary>
    Public Property Contador() As enumpaContadorFecha
        Get
            If Me.rbContador.Checked Then Return enumpaContadorFecha.Contador
            Return enumpaContadorFecha.Fecha
        End Get
        Set(ByVal Value As enumpaContadorFecha)
            Me.rbContador.Checked = (Value = enumpaContadorFecha.Contador)
            Me.rbFecha.Checked = Not Me.rbContador.Checked
            ActualizarModo()
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub rbModo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFecha.CheckedChanged, rbContador.CheckedChanged
        ActualizarModo()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Not IsDate(Me.clbFechaIni.Value) Then
            ExpertisApp.GenerateMessage("Debe indicar la Fecha de Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If IsDate(Me.clbFechaFin.Value) AndAlso CDate(Me.clbFechaFin.Value) < CDate(Me.clbFechaIni.Value) Then
            ExpertisApp.GenerateMessage("La Fecha Fin no puede ser anterior a la Fecha de Inicio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Me.Contador = enumpaContadorFecha.Fecha Then
            If Me.Periodo <= 0 OrElse Me.TipoPeriodo < 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Periodo y su Tipo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            If Me.txtContadorPrev.Text.Trim.Length = 0 OrElse CDbl([Global].Nz(Me.Intervalo, 0)) <= 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el Contador y su Intervalo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If [Global].Length(Me.PeriodoMin) > 0 AndAlso [Global].Length(Me.PeriodoMax) > 0 AndAlso CDbl(Me.PeriodoMin) > CDbl(Me.PeriodoMax) Then
                ExpertisApp.GenerateMessage("El Periodo Mínimo no puede ser mayor que el Periodo Máximo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    ''' <summary>The date fields serve planning by date, the counter fields planning by counter.</summary>
    Private Sub ActualizarModo()
        Dim blnContador As Boolean = Me.rbContador.Checked
        Me.frmPorFecha.Enabled = Not blnContador
        Me.frmPorContador.Enabled = blnContador
    End Sub

    Private Shared Function ValorNumerico(ByVal valor As Object) As Object
        If [Global].Length(valor) = 0 OrElse Not IsNumeric(valor) Then Return DBNull.Value
        Return CDbl(valor)
    End Function

#End Region

End Class
