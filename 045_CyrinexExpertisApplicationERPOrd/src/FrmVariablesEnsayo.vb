' Edits the grid rows tied to one IDLineaPautaOF and IDCaracteristica pair. The two-argument
' constructor stores that pair and builds FilterCriteria. Load then fills the IDVariable dropdown,
' binds the grid to CurrentData and sets default keys for new rows. Grid events lock IDVariable
' once a row exists, require it on new rows, copy its description from the dropdown and open a
' text editor for the Texto column. Option Compare Text makes the column key comparisons below
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.UI.Reporting
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX


Partial Public Class frmVariablesEnsayo


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' With this constructor IDLineaPOF and IDCaract stay Nothing and no FilterCriteria is set, so
    ''' the grid defaults are Nothing too.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub
    Public Sub New(ByVal IDLineaPautaOF As String, ByVal IDCaracteristica As String)
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Variables para comunicarnos con el resto de formularios
        IDLineaPOF = IDLineaPautaOF
        ' FilForm reads both fields, so it must run after they are assigned.
        IDCaract = IDCaracteristica

        'Filtro
        FilForm()

    End Sub

    'Variables generales
    Dim IDLineaPOF, IDCaract As String
    Dim DtVariable As New DataTable


#End Region

    Private Sub FilForm()

        'Filtro
        Dim Ftr As New Filter
        ' Both conditions are added to one Filter, so a row must match the line and the
        ' characteristic.
        Ftr.Add("IDLineaPautaOF", FilterOperator.Equal, IDLineaPOF)
        Ftr.Add("IDCaracteristica", FilterOperator.Equal, IDCaract)

        Me.FilterCriteria = Ftr

    End Sub

    Private Sub CargarDatos()

        Dim Filt As FilterItem
        Dim BuscarVariablesCaract As New DataEngine

        'Cargar IDCaracteristica
        TxtCaracteristica.Text = IDCaract

        'Buscar las variables del formulario que se han de configurar.
        Filt = New FilterItem("IDCaracteristica", FilterOperator.Equal, IDCaract)
        ' The lookup filters only by characteristic, so the dropdown offers every variable of that
        ' characteristic. Its result replaces the empty table DtVariable starts with.
        DtVariable = BuscarVariablesCaract.Filter( _
                                   "vFrmCaracteristicaVariable", _
                                   Filt, Nothing, Nothing, False, False _
                                   )
        ' An empty data member binds the dropdown to DtVariable itself; CellValueChanged later
        ' reads DescVariable from this source.
        Me.GridEnsayo.Columns("IDVariable").DropDown.SetDataBinding(DtVariable, String.Empty)

        ' The grid shows a new DataView over CurrentData rather than the table directly.
        Me.GridEnsayo.DataSource = New DataView(CurrentData)
        Me.GridEnsayo.Refresh()

    End Sub

    Private Sub ValoresDefectoGrid()
        ' New rows inherit the form's keys as defaults, since the user never types them.
        Me.GridEnsayo.Columns("IDLineaPautaOF").DefaultValue = Me.IDLineaPOF
        Me.GridEnsayo.Columns("IDCaracteristica").DefaultValue = Me.IDCaract
    End Sub
    Private Sub ManejoObservaciones(ByRef GridObv As Grid)
        Dim gridArea As GridArea
        Dim columna As GridEXColumn
        With GridObv
            gridArea = .HitTest
            ' Clicks on headers or other areas are ignored; only cell hits go on to the column
            ' check.
            If (gridArea = GridArea.Cell) OrElse (gridArea = GridArea.CardCell) Then
                columna = .ColumnFromPoint

                If Not IsNothing(columna) Then
                    Select Case columna.Key
                        Case "Texto"
                            ' Llamamos al formulario def
                            Dim _formularioDef As New FormularioTexto
                            _formularioDef.Text = "Observaciones"
                            _formularioDef.SoloLectura = False
                            ' Concatenating String.Empty turns a Nothing or DBNull cell into ""
                            ' before it reaches the text form.
                            _formularioDef.Texto = .GetValue("Texto") & String.Empty
                            ' The cell changes only when the dialog returns OK; cancelling keeps
                            ' the old text.
                            If _formularioDef.ShowDialog() = DialogResult.OK Then
                                .SetValue("Texto", _formularioDef.Texto)
                            End If
                            ' The dialog is disposed after each click, since a form shown with
                            ' ShowDialog is not disposed when closed.
                            _formularioDef.Dispose()
                    End Select
                End If
            End If
        End With
    End Sub
#Region " Form "

    Private Sub frmVariablesEnsayo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CargarDatos()
        Call ValoresDefectoGrid()

    End Sub

#End Region

#Region " Grid "

    Private Sub GridEnsayo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridEnsayo.EditingCell
        Dim ColumnaActual As String = e.Column.Key

        'Que no modifique el campo IDVariable
        If ColumnaActual = "IDVariable" Then
            ' Only row position -1 may edit IDVariable; on any other row the edit is cancelled.
            If Me.GridEnsayo.Row <> -1 Then
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub GridEnsayo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEnsayo.Click
        ManejoObservaciones(GridEnsayo)
    End Sub
#End Region

#Region " Configuración del grid "

    Private Sub GridEnsayo_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridEnsayo.AddingRecord
        ' An empty IDVariable cancels the insert. The column caption fills the | placeholder in
        ' the message.
        If Length(GridEnsayo.GetValue("IDVariable")) <= 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.GridEnsayo.Columns("IDVariable").Caption)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub GridEnsayo_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEnsayo.CellValueChanged
        Dim ColumnaActual As String = e.Column.Key

        'Cargar la descripción de la variable seleccionada
        If ColumnaActual = "IDVariable" Then
            If Not Me.GridEnsayo.DropDowns("Variables").SelectedItems Is Nothing Then
                If Me.GridEnsayo.DropDowns("Variables").SelectedItems.Count > 0 Then
                    ' The description comes from the first selected dropdown item. With no
                    ' selection the cell is left unchanged.
                    Me.GridEnsayo.Value("DescVariable") = Me.GridEnsayo.DropDowns("Variables").SelectedItems(0).GetRow().DataRow("DescVariable")
                End If
            End If
        End If
    End Sub

#End Region

#Region " Crear/Modificar Variable "

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        'Grabar información de la línea
        UpdateData(True)

        'Cerramos la ventana
        Me.Close()

    End Sub

#End Region

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Closes without calling UpdateData, so nothing done in the grid is saved.
        Me.Close()
    End Sub

End Class
