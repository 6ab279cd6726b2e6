' A dialog that lets the user choose one operation from a sequence that has been split into
' several operations. The caller sets Secuencia and DataSource before showing it. Assigning the
' table adds a Boolean Selector column, and loading fills the operation-type list and hides rows
' already marked Desglosado. Checking a row in the grid unchecks the rows with other IDOrdenRuta
' values. OK succeeds only with exactly one checked row, and its IDOrdenRuta is then read back
' through the IDOrdenRuta property.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class frmDesgloseOperacion
    Inherits FormBase


#Region " Constructores "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Propiedades"

    Private mSecuencia As Integer
    Public Property Secuencia() As Integer
        Get
            Return mSecuencia
        End Get
        Set(ByVal value As Integer)
            mSecuencia = value
        End Set
    End Property


    Private mDataSource As DataTable
    Public Property DataSource() As DataTable
        Get
            Return mDataSource
        End Get
        Set(ByVal value As DataTable)
            mDataSource = value
            If (Not mDataSource Is Nothing) Then
                Dim columnName As DataColumn
                ' Columns.Add throws if the table already has a Selector column, so a given table
                ' can be assigned only once.
                columnName = mDataSource.Columns.Add("Selector", GetType(Boolean))
                columnName.DefaultValue = False
            End If
        End Set
    End Property

    Private mIDOrdenRuta As Integer
    Public Property IDOrdenRuta() As Integer
        Get
            Return mIDOrdenRuta
        End Get
        Set(ByVal Value As Integer)
            mIDOrdenRuta = Value
        End Set
    End Property

#End Region
#Region " Métodos privados "

    Private Sub CargarEnumerados()
        EnumData.PopulateValueList("enumtrtipooperacion", Me.GridDesglose.Columns("TipoOperacion"))
        Me.GridDesglose.Columns("TipoOperacion").EditType = Janus.Windows.GridEX.EditType.NoEdit
    End Sub

    Private Sub CargarDatos()
        ' Secuencia must be set before the form loads, or the prompt shows the default zero.
        Me.lblPrompt.Text = "La Secuencia " & Me.mSecuencia & " está desglosada en varias operaciones."
        If Not mDataSource Is Nothing Then
            Dim filter As New BooleanFilterItem("Desglosado", False)
            ' The filter is set on DefaultView, which the grid binds through, so only rows whose
            ' Desglosado is False are listed.
            mDataSource.DefaultView.RowFilter = filter.Compose(New AdoFilterComposer)

            Me.GridDesglose.DataSource = mDataSource
        End If
    End Sub

    Private Sub FrmDesgloseOperacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarEnumerados()
        CargarDatos()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' This is a fresh view over the whole table, so the Desglosado filter does not apply here;
        ' only the Selector check counts rows.
        Dim dv As New DataView(mDataSource)
        dv.RowFilter = New BooleanFilterItem("Selector", True).Compose(New AdoFilterComposer)

        ' With zero or several rows checked, a message is shown and the dialog stays open.
        If (dv.Count = 1) Then
            Me.mIDOrdenRuta = dv.Item(0).Row("IDOrdenRuta")
            Me.DialogResult = DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar un operación.", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub GridDesglose_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridDesglose.CellValueChanged
        Dim Row As Janus.Windows.GridEX.GridEXRow
        ' This runs only when a box becomes checked; unchecking changes nothing else. GetValue
        ' reads the grid's current row.
        If (e.Column.Key = "Selector") AndAlso Me.GridDesglose.GetValue("Selector") Then
            For Each Row In Me.GridDesglose.GetRows
                ' Rows that share the current row's IDOrdenRuta keep their check, so those rows
                ' can stay selected together.
                If Row.Cells("IDOrdenRuta").Value <> Me.GridDesglose.GetValue("IDOrdenRuta") Then
                    ' BeginEdit and EndEdit commit the cleared value to each row.
                    Row.BeginEdit()
                    Row.Cells("Selector").Value = False
                    Row.EndEdit()
                End If
            Next
        End If
    End Sub

#End Region

End Class
