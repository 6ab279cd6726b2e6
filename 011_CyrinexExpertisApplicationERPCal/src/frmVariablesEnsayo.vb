Option Compare Text

''' <summary>
''' The test values (variables) of a process control line for its characteristic. The process control
''' dialog opens it to record them; the process control screen opens it read-only.
''' </summary>
Public Class frmVariablesEnsayo

    Private mIDLineaPautaOF As Object
    Private mIDCaracteristica As String
    Private mSoloLectura As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The dialog's records are the values of this line and characteristic.
    ''' </summary>
    Public Sub New(ByVal IDLineaPautaOF As Object, ByVal IDCaracteristica As Object)
        Me.New()
        mIDLineaPautaOF = IDLineaPautaOF
        mIDCaracteristica = CStr(IDCaracteristica)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDLineaPautaOF", IDLineaPautaOF))
        f.Add(New StringFilterItem("IDCaracteristica", mIDCaracteristica))
        Me.FilterCriteria = f
    End Sub

    ''' <summary>
    ''' Read-only: the values are shown and nothing can be added, changed or saved.
    ''' </summary>
    Public WriteOnly Property SetSoloLectura() As Boolean
        Set(ByVal value As Boolean)
            mSoloLectura = value
        End Set
    End Property

    Private Sub frmVariablesEnsayo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        TxtCaracteristica.Text = mIDCaracteristica
        ' Only the variables of this characteristic may be chosen.
        Dim dtVariables As DataTable = New DataEngine().Filter("vFrmCaracteristicaVariable", New StringFilterItem("IDCaracteristica", mIDCaracteristica))
        GridEnsayo.DropDowns("Variables").SetDataBinding(dtVariables, String.Empty)
        GridEnsayo.DataSource = New DataView(CurrentData())
        GridEnsayo.Columns("IDLineaPautaOF").DefaultValue = mIDLineaPautaOF
        GridEnsayo.Columns("IDCaracteristica").DefaultValue = mIDCaracteristica
        If mSoloLectura Then
            GridEnsayo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            GridEnsayo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            GridEnsayo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            BtnAceptar.Visible = False
        End If
    End Sub

    Private Sub GridEnsayo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEnsayo.EditingCell
        ' A saved value keeps its variable; only a new line chooses one.
        If e.Column.Key = "IDVariable" AndAlso GridEnsayo.Row <> -1 Then e.Cancel = True
    End Sub

    Private Sub GridEnsayo_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridEnsayo.AddingRecord
        If Length(GridEnsayo.GetValue("IDVariable")) = 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, GridEnsayo.Columns("IDVariable").Caption)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The chosen variable's description is copied into the line.
    ''' </summary>
    Private Sub GridEnsayo_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEnsayo.CellValueChanged
        If e.Column.Key = "IDVariable" Then
            Dim dt As DataTable = New DataEngine().Filter("vFrmCaracteristicaVariable", New StringFilterItem("IDVariable", GridEnsayo.GetValue("IDVariable")))
            If dt.Rows.Count > 0 Then GridEnsayo.SetValue("DescVariable", dt.Rows(0)("DescVariable"))
        End If
    End Sub

    ''' <summary>
    ''' A click on the notes opens them, to change unless the dialog is read-only.
    ''' </summary>
    Private Sub GridEnsayo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEnsayo.Click
        If GridEnsayo.HitTest() = Janus.Windows.GridEX.GridArea.Cell Then
            Dim columna As Janus.Windows.GridEX.GridEXColumn = GridEnsayo.ColumnFromPoint()
            If Not columna Is Nothing AndAlso columna.Key = "Texto" Then
                Dim frm As New CommonClasses.FormularioTexto
                frm.Text = "Observaciones"
                frm.SoloLectura = mSoloLectura
                frm.Texto = GridEnsayo.GetValue("Texto") & String.Empty
                If frm.ShowDialog() = DialogResult.OK AndAlso Not mSoloLectura Then
                    GridEnsayo.SetValue("Texto", frm.Texto)
                End If
                frm.Dispose()
            End If
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
