''' <summary>
''' Shows a grid of rows for one control record taken from a caller's grid row and saves the edits
''' when OK is pressed. ShowDialog(source) filters the grid by the row's IDOFControl and seeds
''' defaults for new rows. When the row has a parent (IDOFControlPadre), the grid becomes read-only.
''' </summary>
Public Class frmDudosasBound
    Inherits frmDudosasBase
    ''' <summary>
    ''' The caller's row given to ShowDialog, which supplies the filter key and default values.
    ''' </summary>
    Private mOFControl As Janus.Windows.GridEX.GridEXRow

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Because this is declared Shadows, only calls made through a frmDudosasBound reference reach
    ''' it. If source is Nothing, the grid opens with no filter or defaults.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal source As Janus.Windows.GridEX.GridEXRow) As DialogResult
        Dim f As Cyrinex.Expertis.Engine.Filter
        mOFControl = source
        If Not mOFControl Is Nothing Then
            f = New Cyrinex.Expertis.Engine.Filter()
            f.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDOFControl", mOFControl.Cells("IDOFControl").Value))
            Me.grid.Filter = f

            Me.grid.Columns("FactorProduccion").DefaultValue = mOFControl.Cells("FactorProduccion").Value
            Me.grid.Columns("IDOFControl").DefaultValue = mOFControl.Cells("IDOFControl").Value

            ' A non-empty parent id blocks adding, editing and deleting rows and hides the lookup
            ' button on IDCausaRechazo.
            If Cyrinex.Expertis.Engine.Global.Length(mOFControl.Cells("IDOFControlPadre").Value) > 0 Then
                Me.grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                Me.grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Me.grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False


                Me.grid.Columns("IDCausaRechazo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            End If
        End If

        Return MyBase.ShowDialog()
    End Function

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Saves pending grid changes before closing with OK.
        Me.UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
