''' <summary>
''' A new contract of an employee (the employee file's "new hiring"): its company, section, trade,
''' Social Security contract, state and dates. Accepted, the contract is saved through its business
''' object (RHOperarioContrato: the contract tasks make it the active one, fill its entry date and
''' keep the employee's history); the employee's situation, situation detail and trade that the new
''' contract brings are then read by the caller (IDSituacion, IDSituacionDetalle, IDOficio).
''' </summary>
Partial Public Class frmNuevoContrato

    Private mIDOperario As String
    Private mContrato As DataRow

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>Opens the dialog for the employee; the contract is saved when it is accepted.</summary>
    Public Sub NuevaContratacion(ByVal IDOperario As String, ByVal DescOperario As String, ByVal DNI As String)
        mIDOperario = IDOperario
        ulOperario.Text = IDOperario & " - " & DescOperario & If(Engine.Global.Length(DNI) > 0, " (" & DNI & ")", String.Empty)
        Dim nuevo As DataTable = New Cyrinex.Expertis.Business.RH.RHOperarioContrato().AddNewForm()
        advIDEstado.Text = nuevo.Rows(0)("IDEstado") & String.Empty
        cbxFechaInicio.Value = Date.Today
        Me.ShowDialog()
    End Sub

    Public ReadOnly Property IDSituacion() As String
        Get
            Return Valor("IDSituacion")
        End Get
    End Property

    Public ReadOnly Property IDSituacionDetalle() As String
        Get
            Return Valor("IDSituacionDetalle")
        End Get
    End Property

    Public ReadOnly Property IDOficio() As String
        Get
            Return Valor("IDOficio")
        End Get
    End Property

    ''' <summary>A field of the contract saved (empty while none was saved).</summary>
    Private Function Valor(ByVal campo As String) As String
        If mContrato Is Nothing OrElse Not mContrato.Table.Columns.Contains(campo) Then Return String.Empty
        Return mContrato(campo) & String.Empty
    End Function

    ''' <summary>
    ''' The contract's state is given through its business rule (a state of hiring brings the
    ''' situation and detail of an employee at work); then the contract is saved. What the contract
    ''' tasks refuse (a field they need, a substitution not allowed) is told and the dialog stays open.
    ''' </summary>
    Private Sub CmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        Me.DialogResult = DialogResult.None
        Try
            Dim bo As New Cyrinex.Expertis.Business.RH.RHOperarioContrato
            Dim dt As DataTable = bo.AddNewForm()
            Dim dr As DataRow = dt.Rows(0)
            dr("IDOperario") = mIDOperario
            dr("IDEmpresa") = Nulo(advIDEmpresa.Text)
            dr("IDSeccion") = Nulo(advIDSeccion.Text)
            dr("IDOficio") = Nulo(advIDOficio.Text)
            dr("IDContratoSS") = Nulo(advIDContratoSS.Text)
            dr("FechaInicio") = Nulo(cbxFechaInicio.Value)
            dr("FechaFin") = Nulo(cbxFechaFin.Value)

            ' The state's rule writes fields the table lacks (its description), so it runs on a
            ' copy with them; the contract's own fields are taken back.
            Dim regla As DataTable = dt.Clone()
            For Each c As String In New String() {"DescEstado", "Excedencia"}
                If Not regla.Columns.Contains(c) Then regla.Columns.Add(c)
            Next
            Dim copia As DataRow = regla.NewRow()
            For Each c As DataColumn In dt.Columns
                copia(c.ColumnName) = dr(c)
            Next
            copia("IDEstado") = DBNull.Value
            bo.ApplyBusinessRule("IDEstado", Nulo(advIDEstado.Text), copia)
            For Each c As DataColumn In dt.Columns
                If Not c.ReadOnly Then dr(c) = copia(c.ColumnName)
            Next

            bo.Update(dt)
            mContrato = dr
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Shared Function Nulo(ByVal valor As Object) As Object
        If Engine.Global.Length(valor) = 0 Then Return DBNull.Value
        Return valor
    End Function

End Class
