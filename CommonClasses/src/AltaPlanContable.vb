''' <summary>
''' Checks ledger accounts against the chart of accounts (entity PlanContable, tbPlanContable) of a
''' fiscal year (tbMaestroEjercicio) and registers the ones that are missing. The screens create it,
''' call one of its two functions and read the result; the dialog itself shows only when an account
''' has to be registered: it shows the year and the account, asks for the description (proposed by
''' the caller), the currency, whether the account is of a group company (then its NIF) and whether
''' it carries analytic breakdown, and lists the later open years that lack the account too, so it is
''' registered in them at the same time. The business object PlanContable adds the ledger accounts
''' (mayores) of every new account when it saves it.
''' </summary>
Public Class AltaPlanContable

    Private Const cnEntidadPlan As String = "PlanContable"
    Private Const cnTablaPlan As String = "tbPlanContable"
    Private Const cnTablaEjercicio As String = "tbMaestroEjercicio"

    Private mdrEjercicio As DataRow
    Private mstrIDCContable As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Funciones públicas "

    ''' <summary>
    ''' True when the account may be used in the year: an empty account (nothing to check), or a
    ''' numeric account that is an auxiliary (postable) account of the year's chart. An account the
    ''' chart lacks is offered for registration (AltaCContableEnEjercicios) when its length is the
    ''' year's auxiliary digits; the result is then whether it was registered.
    ''' </summary>
    Public Function ValidaCuentaContable(ByVal IDCContable As String, ByVal IDEjercicio As String, _
                                         Optional ByVal DescCContable As String = "", _
                                         Optional ByVal EmpresaGrupo As Boolean = False, _
                                         Optional ByVal IDMoneda As String = "") As Boolean
        IDCContable = IDCContable & String.Empty
        If IDCContable.Length = 0 Then Return True

        Dim drEjercicio As DataRow = LeerEjercicio(IDEjercicio)
        If drEjercicio Is Nothing Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDEjercicio & String.Empty)
            Return False
        End If
        If Not IsNumeric(IDCContable) Then
            ExpertisApp.GenerateMessage("La Cuenta Contable | no es válida. Debe ser numérica.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDCContable)
            Return False
        End If

        Dim intDigitos As Integer = CInt([Global].Nz(drEjercicio("DigitosAuxiliar"), 0))
        Dim drCuenta As DataRow = LeerCuenta(IDEjercicio, IDCContable)
        If Not drCuenta Is Nothing Then
            If CBool([Global].Nz(drCuenta("Auxiliar"), False)) OrElse IDCContable.Length = intDigitos Then Return True
            ExpertisApp.GenerateMessage("La Cuenta Contable | no es una cuenta auxiliar del Ejercicio |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDCContable, IDEjercicio)
            Return False
        End If

        If intDigitos > 0 AndAlso IDCContable.Length <> intDigitos Then
            ExpertisApp.GenerateMessage("La Cuenta Contable | no existe en el Ejercicio | y no tiene los | dígitos de una cuenta auxiliar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDCContable, IDEjercicio, intDigitos)
            Return False
        End If

        Return AltaCContableEnEjercicios(IDEjercicio, IDCContable, DescCContable, EmpresaGrupo, IDMoneda)
    End Function

    ''' <summary>
    ''' Makes sure the account exists in the year's chart. When it does, nothing is shown and the
    ''' result is True. Otherwise the user is asked to register it; on Aceptar it is saved in the
    ''' year and in the later open years ticked in the list (all those lacking it are ticked), and the
    ''' result is True. Cancelling, or a save the business object refuses, gives False.
    ''' </summary>
    Public Function AltaCContableEnEjercicios(ByVal IDEjercicio As String, ByVal IDCContable As String, _
                                              Optional ByVal DescCContable As String = "", _
                                              Optional ByVal EmpresaGrupo As Boolean = False, _
                                              Optional ByVal IDMoneda As String = "") As Boolean
        IDCContable = IDCContable & String.Empty
        If IDCContable.Length = 0 Then Return True

        mdrEjercicio = LeerEjercicio(IDEjercicio)
        If mdrEjercicio Is Nothing Then
            ExpertisApp.GenerateMessage("El Ejercicio Contable | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDEjercicio & String.Empty)
            Return False
        End If
        If Not LeerCuenta(IDEjercicio, IDCContable) Is Nothing Then Return True

        mstrIDCContable = IDCContable
        Me.txtEjercicio.Text = mdrEjercicio("IDEjercicio") & String.Empty
        Me.lblDescEjercicio.Text = mdrEjercicio("DescEjercicio") & String.Empty
        Me.txtCContable.Text = IDCContable
        Me.txtDescCContable.Text = DescCContable & String.Empty
        Me.advIDDivisa.Value = IIf([Global].Length(IDMoneda) > 0, IDMoneda, DBNull.Value)
        Me.chkGrupo.Checked = EmpresaGrupo
        Me.txtNIFEmpresa.Text = String.Empty
        Me.chkAnalitica.Checked = False
        CargarEjerciciosPosteriores()
        ActualizarNIF()

        Return Me.ShowDialog() = DialogResult.OK
    End Function

#End Region

#Region " Eventos "

    Private Sub chkGrupo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGrupo.CheckedChanged
        ActualizarNIF()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Me.txtDescCContable.Text.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar la Descripción de la Cuenta Contable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtDescCContable.Focus()
            Exit Sub
        End If
        If Me.chkGrupo.Checked AndAlso Me.txtNIFEmpresa.Text.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("Debe establecer un NIF de Empresa a la cuenta | marcada como grupo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mstrIDCContable)
            Me.txtNIFEmpresa.Focus()
            Exit Sub
        End If
        If GrabarCuentas() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    Private Function LeerEjercicio(ByVal IDEjercicio As String) As DataRow
        If [Global].Length(IDEjercicio) = 0 Then Return Nothing
        Dim dt As DataTable = New DataEngine().Filter(cnTablaEjercicio, New StringFilterItem("IDEjercicio", FilterOperator.Equal, IDEjercicio))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Return dt.Rows(0)
        Return Nothing
    End Function

    Private Function LeerCuenta(ByVal IDEjercicio As String, ByVal IDCContable As String) As DataRow
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, IDEjercicio))
        f.Add(New StringFilterItem("IDCContable", FilterOperator.Equal, IDCContable))
        Dim dt As DataTable = New DataEngine().Filter(cnTablaPlan, f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Return dt.Rows(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' The open years that start after this one ends and whose chart lacks the account, in date
    ''' order, all ticked.
    ''' </summary>
    Private Sub CargarEjerciciosPosteriores()
        Me.lstEjercicios.Items.Clear()
        If Not IsDate(mdrEjercicio("FechaHasta")) Then Exit Sub
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaDesde", FilterOperator.GreaterThan, CDate(mdrEjercicio("FechaHasta"))))
        f.Add(New BooleanFilterItem("EjercicioCerrado", False))
        Dim dt As DataTable = New DataEngine().Filter(cnTablaEjercicio, f, "IDEjercicio, DescEjercicio", "FechaDesde")
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            If LeerCuenta(dr("IDEjercicio") & String.Empty, mstrIDCContable) Is Nothing Then
                Me.lstEjercicios.Items.Add(New EjercicioItem(dr("IDEjercicio") & String.Empty, dr("DescEjercicio") & String.Empty), True)
            End If
        Next
        Me.lstEjercicios.Enabled = Me.lstEjercicios.Items.Count > 0
    End Sub

    Private Sub ActualizarNIF()
        Me.txtNIFEmpresa.Enabled = Me.chkGrupo.Checked
        If Not Me.chkGrupo.Checked Then Me.txtNIFEmpresa.Text = String.Empty
    End Sub

    ''' <summary>
    ''' One new row of the chart per year (this one and the ticked later ones), saved together
    ''' through the PlanContable business object, which validates them and adds their ledgers. An
    ''' account is auxiliary in a year when its length is that year's auxiliary digits.
    ''' </summary>
    Private Function GrabarCuentas() As Boolean
        Dim lstIDs As New List(Of String)
        lstIDs.Add(mdrEjercicio("IDEjercicio") & String.Empty)
        For Each item As EjercicioItem In Me.lstEjercicios.CheckedItems
            lstIDs.Add(item.IDEjercicio)
        Next

        Try
            Dim bhPlan As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadPlan)
            Dim dtPlan As DataTable = bhPlan.AddNew()
            For Each strIDEjercicio As String In lstIDs
                Dim drEjercicio As DataRow = LeerEjercicio(strIDEjercicio)
                Dim dr As DataRow = dtPlan.NewRow
                dr("IDEjercicio") = strIDEjercicio
                dr("IDCContable") = mstrIDCContable
                dr("DescCContable") = Me.txtDescCContable.Text.Trim
                AsignarSiExiste(dr, "Grupo", Me.chkGrupo.Checked)
                AsignarSiExiste(dr, "Eliminacion", Me.chkGrupo.Checked)
                If Me.chkGrupo.Checked Then AsignarSiExiste(dr, "NIFEmpresa", Me.txtNIFEmpresa.Text.Trim)
                AsignarSiExiste(dr, "Analitica", Me.chkAnalitica.Checked)
                If Not drEjercicio Is Nothing Then
                    AsignarSiExiste(dr, "Auxiliar", mstrIDCContable.Length = CInt([Global].Nz(drEjercicio("DigitosAuxiliar"), 0)))
                End If
                If [Global].Length(Me.advIDDivisa.Value) > 0 Then AsignarSiExiste(dr, "IDDivisa", Me.advIDDivisa.Value)
                dtPlan.Rows.Add(dr)
            Next
            bhPlan.Update(dtPlan)
            Return True
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Shared Sub AsignarSiExiste(ByVal dr As DataRow, ByVal strColumna As String, ByVal valor As Object)
        If dr.Table.Columns.Contains(strColumna) Then dr(strColumna) = valor
    End Sub

    ''' <summary>A year in the list: its code, shown with its description.</summary>
    Private Class EjercicioItem
        Public ReadOnly IDEjercicio As String
        Private ReadOnly mstrDescripcion As String
        Public Sub New(ByVal IDEjercicio As String, ByVal DescEjercicio As String)
            Me.IDEjercicio = IDEjercicio
            mstrDescripcion = DescEjercicio
        End Sub
        Public Overrides Function ToString() As String
            If mstrDescripcion.Length = 0 Then Return IDEjercicio
            Return IDEjercicio & " - " & mstrDescripcion
        End Function
    End Class

#End Region

End Class
