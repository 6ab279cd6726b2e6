' Dialog that lists the work parts of one order and article, lets the user tick some of them and
' enter a pieces-per-box figure for label printing. The caller sets PiezasPorCaja, then calls the
' overloaded ShowDialog with the order row. After OK, it reads SelectedRows and PiezasPorCaja
' back.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Public Class frmSeleccionOFControl

  Private mSelectedRows() As Janus.Windows.GridEX.GridEXRow
  Private mCurrentRow As DataRow
  Private mPiezasPorCaja As Integer

  Public ReadOnly Property SelectedRows() As Janus.Windows.GridEX.GridEXRow()
    Get
      Return mSelectedRows
    End Get
  End Property

  Public Property PiezasPorCaja() As Integer
    Get
      Return mPiezasPorCaja
    End Get
    Set(ByVal Value As Integer)
      mPiezasPorCaja = Value
    End Set
  End Property

  Public Overloads Function ShowDialog(ByVal Orden As DataRow) As DialogResult
    ' Load reads NOrden from this row, so this overload must be used rather than the base
    ' ShowDialog.
    mCurrentRow = Orden
    Dim fOrden As New Filter
    fOrden.Add("IDOrden", FilterOperator.Equal, mCurrentRow("IDOrden"))
    fOrden.Add("IDArticulo", FilterOperator.Equal, mCurrentRow("IDArticulo"))

    ' The filter and the initial box count are set before the base ShowDialog raises Load, which
    ' fills the grid.
    Me.FilterCriteria = fOrden
    Me.ntbPiezasPorCaja.Value = mPiezasPorCaja
    Return MyBase.ShowDialog()
  End Function
  ''' <summary>
  ''' Elimina los duplicados de la vista
  ''' </summary>
  Private Function LoadData() As DataTable
    Dim Dt As DataTable = CurrentData()
    Dim Tb As DataTable = Dt.Clone
    Dim id As Integer = 0
    ' A row is copied only when its IDOFControl differs from the previous kept row, so only
    ' adjacent repeats are dropped: ids 5,5,7,5 give 5,7,5.
    For Each Dr As DataRow In Dt.Select
      If id <> Dr.Item("IDOFControl") Then
        Tb.Rows.Add(Dr.ItemArray)
        id = CInt(Dr.Item("IDOFControl"))
      End If
    Next
    Tb.AcceptChanges()
    Return Tb
  End Function
  Private Sub frmSeleccionOFControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.Text = "Partes de trabajo para la orden Nº " & mCurrentRow("NOrden") & "."
    Me.lblCaption.Text = "Seleccione los partes de trabajo para la impresión de etiquetas."
    Me.grid.DataSource = LoadData()
  End Sub

  Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    ' Zero or negative counts keep the dialog open, and nothing is stored.
    If Me.ntbPiezasPorCaja.Value <= 0 Then
      ExpertisApp.GenerateMessage("El número de piezas por caja no es válido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    End If
    Me.DialogResult = DialogResult.OK
    mPiezasPorCaja = Me.ntbPiezasPorCaja.Value
    mSelectedRows = Me.grid.GetCheckedRows
    Me.Close()
  End Sub

  ''' <summary>
  ''' Cancel leaves SelectedRows and PiezasPorCaja as they were before the dialog.
  ''' </summary>
  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub

End Class
