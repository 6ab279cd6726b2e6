''' <summary>
''' Analytic breakdown of a document line: which cost centres (CentroCosteAnalitica) take the line's
''' amount and in what percentage. The caller names the line's entity and view (EntityName, ViewName),
''' the line (FilterCriteria) and the breakdown's entity, view and link fields (jngAnalitica), gives the
''' document's currency, date and, when it has them, its exchange rates (otherwise they are those of
''' the currency at the date). Each row's amount is the line's amount times its percentage, in the
''' document currency and in currencies A and B; a new row proposes the percentage still to assign.
''' Aceptar saves the breakdown when it adds up to 100 % (or is empty); a read-only dialog only shows
''' it.
''' </summary>
Public Class Analitica

    Private Const cnDecimalesPorcentaje As Integer = 2

    Private mblnSoloLectura As Boolean
    Private mstrIDMoneda As String
    Private mdtmFecha As Date = Date.Today
    Private mdblCambioA As Double
    Private mdblCambioB As Double
    Private mintDecimales As Integer = 2
    Private mintDecimalesA As Integer = 2
    Private mintDecimalesB As Integer = 2

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    Public Property SoloLectura() As Boolean
        Get
            Return mblnSoloLectura
        End Get
        Set(ByVal Value As Boolean)
            mblnSoloLectura = Value
        End Set
    End Property

    ''' <summary>The document's currency, in which the line's Importe is.</summary>
    Public Property IDMoneda() As String
        Get
            Return mstrIDMoneda
        End Get
        Set(ByVal Value As String)
            mstrIDMoneda = Value
        End Set
    End Property

    ''' <summary>The document's date: the exchange rates of the currency are taken at it.</summary>
    Public Property Fecha() As Date
        Get
            Return mdtmFecha
        End Get
        Set(ByVal Value As Date)
            mdtmFecha = Value
        End Set
    End Property

    ''' <summary>The document's rate to currency A; 0 (not given) takes the currency's rate at Fecha.</summary>
    Public Property CambioA() As Double
        Get
            Return mdblCambioA
        End Get
        Set(ByVal Value As Double)
            mdblCambioA = Value
        End Set
    End Property

    Public Property CambioB() As Double
        Get
            Return mdblCambioB
        End Get
        Set(ByVal Value As Double)
            mdblCambioB = Value
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub Analitica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        CargarMonedas()
        With Me.jngAnalitica
            Dim permiso As Janus.Windows.GridEX.InheritableBoolean = IIf(mblnSoloLectura, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
            .AllowAddNew = permiso
            .AllowDelete = permiso
            .AllowEdit = permiso
        End With
        Me.btnAceptar.Visible = Not mblnSoloLectura
        Me.btnCancelar.Text = IIf(mblnSoloLectura, "Cerrar", "Cancelar")
        Me.lblMoneda.Text = mstrIDMoneda & String.Empty
        Me.lblFecha.Text = Format(mdtmFecha, "dd/MM/yyyy")
        RefrescarPorcentaje()
    End Sub

    Private Sub jngAnalitica_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngAnalitica.UpdatingCell
        Select Case e.Column.Key
            Case "Porcentaje"
                If [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    e.Cancel = True
                    Exit Sub
                End If
                CalcularImportes(CDbl([Global].Nz(e.Value, 0)))
            Case "Importe"
                If [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    e.Cancel = True
                    Exit Sub
                End If
                Dim dblImporteLinea As Double = ImporteLinea()
                If dblImporteLinea <> 0 Then
                    Dim dblPorcentaje As Double = [Global].xRound(CDbl([Global].Nz(e.Value, 0)) * 100 / dblImporteLinea, cnDecimalesPorcentaje)
                    Me.jngAnalitica.SetValue("Porcentaje", dblPorcentaje)
                    CalcularImportes(dblPorcentaje, CDbl([Global].Nz(e.Value, 0)))
                End If
        End Select
    End Sub

    Private Sub jngAnalitica_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngAnalitica.RecordAdded, jngAnalitica.RecordUpdated, jngAnalitica.RecordsDeleted
        RefrescarPorcentaje()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngAnalitica.UpdateData()
        If Me.jngAnalitica.RowCount > 0 AndAlso [Global].xRound(SumaPorcentaje(), cnDecimalesPorcentaje) <> 100 Then
            ExpertisApp.GenerateMessage("El desglose analítico debe ser el 100 %.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Me.UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The changes are left unsaved; marking the record saved closes without the save prompt.
        Me.RecordsState = RecordsState.Saved
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    ''' <summary>
    ''' Decimals of the document currency and of currencies A and B, and the rates of the document
    ''' currency at its date when the caller gave none.
    ''' </summary>
    Private Sub CargarMonedas()
        Dim monA As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, mdtmFecha)
        Dim monB As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, mdtmFecha)
        If Not monA Is Nothing Then mintDecimalesA = monA.NDecimalesImporte
        If Not monB Is Nothing Then mintDecimalesB = monB.NDecimalesImporte
        If [Global].Length(mstrIDMoneda) > 0 Then
            Dim mon As MonedaInfo = ExpertisApp.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, New Moneda.DatosObtenerMoneda(mstrIDMoneda, mdtmFecha))
            If Not mon Is Nothing Then
                mintDecimales = mon.NDecimalesImporte
                If mdblCambioA = 0 Then mdblCambioA = mon.CambioA
                If mdblCambioB = 0 Then mdblCambioB = mon.CambioB
            End If
        End If
        If mdblCambioA = 0 Then mdblCambioA = 1
        If mdblCambioB = 0 Then mdblCambioB = 1
    End Sub

    ''' <summary>The line's amount in the document currency.</summary>
    Private Function ImporteLinea() As Double
        Dim dt As DataTable = Me.CurrentData()
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse Not dt.Columns.Contains("Importe") Then Return 0
        Return CDbl([Global].Nz(dt.Rows(0)("Importe"), 0))
    End Function

    ''' <summary>
    ''' The current row's amounts for the percentage: in the document currency (unless already given)
    ''' and converted to A and B.
    ''' </summary>
    Private Sub CalcularImportes(ByVal dblPorcentaje As Double, Optional ByVal dblImporte As Nullable(Of Double) = Nothing)
        Dim dblImp As Double
        If dblImporte.HasValue Then
            dblImp = dblImporte.Value
        Else
            dblImp = [Global].xRound(ImporteLinea() * dblPorcentaje / 100, mintDecimales)
            Me.jngAnalitica.SetValue("Importe", dblImp)
        End If
        If Me.jngAnalitica.Columns.Contains("ImporteA") Then Me.jngAnalitica.SetValue("ImporteA", [Global].xRound(dblImp * mdblCambioA, mintDecimalesA))
        If Me.jngAnalitica.Columns.Contains("ImporteB") Then Me.jngAnalitica.SetValue("ImporteB", [Global].xRound(dblImp * mdblCambioB, mintDecimalesB))
    End Sub

    Private Function SumaPorcentaje() As Double
        Return CDbl([Global].Nz(Me.jngAnalitica.GetTotal(Me.jngAnalitica.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum), 0))
    End Function

    ''' <summary>
    ''' Shows the percentage assigned and proposes what is left for the next row.
    ''' </summary>
    Private Sub RefrescarPorcentaje()
        Dim dblSuma As Double = SumaPorcentaje()
        Me.lblPorcentajeAsignado.Text = Format(dblSuma, "#,##0.00") & " %"
        Dim dblResto As Double = [Global].xRound(100 - dblSuma, cnDecimalesPorcentaje)
        Me.jngAnalitica.Columns("Porcentaje").DefaultValue = IIf(dblResto > 0, dblResto, 0)
        Dim dblImporte As Double = [Global].xRound(ImporteLinea() * CDbl(IIf(dblResto > 0, dblResto, 0)) / 100, mintDecimales)
        Me.jngAnalitica.Columns("Importe").DefaultValue = dblImporte
        If Me.jngAnalitica.Columns.Contains("ImporteA") Then Me.jngAnalitica.Columns("ImporteA").DefaultValue = [Global].xRound(dblImporte * mdblCambioA, mintDecimalesA)
        If Me.jngAnalitica.Columns.Contains("ImporteB") Then Me.jngAnalitica.Columns("ImporteB").DefaultValue = [Global].xRound(dblImporte * mdblCambioB, mintDecimalesB)
    End Sub

#End Region

End Class
