' Shows a modal dialog for scheduling options and hands back an OPTConfig, or Nothing when the
' user backs out. Configure calls ShowDialog and returns mConfig once the form closes. The load
' handler fills the critical-operation combo first, then copies any given config into the
' controls. The Closing handler clears mConfig unless blnClose has been set, so only a path that
' sets that flag gets a config back.
Option Compare Text
Option Explicit On

Imports System.ComponentModel

Public Class frmConfigure
    Private mConfig As OPTConfig
    ''' <summary>
    ''' Reset to False on each load; while it stays False, closing the form discards mConfig.
    ''' </summary>
    Private blnClose As Boolean

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Wired by hand rather than with Handles, so the Accept button's click runs
        ' btnAceptar_Click.
        AddHandler btnAceptar.Click, AddressOf btnAceptar_Click
    End Sub

    Public Sub New(ByVal oConfig As OPTConfig)
        Me.New()

        mConfig = oConfig

    End Sub

    Private Sub frmConfigure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnClose = False
        Call CargarCritico()

        If mConfig Is Nothing Then
            clbFechaInicio.Value = Date.Today
            clbHoraInicio.Value = Date.Now
            chkAdelantar.Checked = True
        Else
            ' Both the date and the time pickers are loaded from the one stored start value.
            clbFechaInicio.Value = mConfig.FechaInicioProg
            clbHoraInicio.Value = mConfig.FechaInicioProg
            ' Works because CargarCritico adds rows in enum-name order, so a row's index equals
            ' its Value.
            Me.cmbCritico.SelectedIndex = mConfig.OperacionCritica
            chkAdelantar.Checked = mConfig.AdelantarOF
            chkAcercar.Checked = mConfig.AcercarAUltima
            chkAnimacion.Checked = mConfig.Animacion
        End If

        If Me.cmbCritico.Value = OPCritica.Centro Then
            advCentro.Text = mConfig.IDCentroCritico
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mConfig = Nothing
    End Sub

    Public Function Configure() As OPTConfig
        Me.ShowDialog()
        Return mConfig

    End Function

    Private Sub CargarCritico()
        Dim DT As New DataTable, DR As DataRow
        Dim aNames As String()
        Dim i As Integer

        DT.Columns.Add("Value", GetType(Integer))
        DT.Columns.Add("Name", GetType(String))

        aNames = [Enum].GetNames(GetType(OPCritica))
        For i = 0 To aNames.Length - 1
            DR = DT.NewRow
            ' Value is the name's position in the list, so names A, B, C become rows 0, 1 and 2.
            DR("Value") = i
            DR("Name") = aNames(i)
            DT.Rows.Add(DR)
        Next

        Me.cmbCritico.DataSource = DT
        Me.cmbCritico.ValueMember = "Value"
        Me.cmbCritico.DisplayMember = "Name"
        Me.cmbCritico.DropDownList.Columns("Value").Visible = False
        Me.cmbCritico.DropDownList.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.True

    End Sub

    Private Sub cmbCritico_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCritico.ValueChanged
        Me.advCentro.Enabled = (Me.cmbCritico.Value = OPCritica.Centro)
    End Sub

    Private Sub frmConfigure_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Runs before ShowDialog returns, so Configure yields Nothing unless blnClose was set
        ' first.
        If Not blnClose Then mConfig = Nothing
    End Sub
End Class
