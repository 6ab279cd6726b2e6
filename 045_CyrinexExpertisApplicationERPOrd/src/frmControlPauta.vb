' Shows and edits the process-type quality control lines of one route order in two grids:
' attributes, where Variables is 0, and variables, where Variables is 1. The parameterized
' constructor stores the route order ID, binds the grid dropdowns, runs ControlDeProceso and sets
' the base form's filter. On Load, the loaded data is split into two views, and new rows get
' defaults that match that filter. Clicking a Texto or Ensayo cell opens a dialog. Aceptar calls
' UpdateData before closing. Option Compare Text makes the column key checks case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmControlPauta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Variables Globales"

    ''' <summary>
    ''' Set only by the parameterized constructor; with the parameterless one it stays 0 and neither
    ''' the dropdowns nor the filter are set up.
    ''' </summary>
    Private IDOrdenRuta As Long

#End Region

#Region "Constructores"

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal IDORuta As Long)
        InitializeComponent()

        ' Must be assigned before CargarComboBox and FiltroForm, because both read it.
        IDOrdenRuta = IDORuta

        CargarComboBox()
        FiltroForm()
    End Sub

#End Region

#Region "Metodos Privados"

    Private Sub FiltroForm()
        Dim objFilter As New Filter
        ' Restricts the form's data to this route order and to process-type pautas;
        ' ValoresDefectoGrid uses the same two values for new rows.
        objFilter.Add("IDOrdenRuta", FilterOperator.Equal, IDOrdenRuta)
        objFilter.Add("TipoPauta", FilterOperator.Equal, Business.BusinessEnum.enumTipoPautaCalidad.PautaProceso)
        FilterCriteria = objFilter
    End Sub

    Private Sub FiltrosGrid()
        ' Both views wrap the same table, so edits made in either grid go into one table, which
        ' the base form handles as a whole.
        Dim dvAtributos As New DataView(CurrentData())
        Dim dvVariables As New DataView(CurrentData())

        ' Rows whose Variables value is neither 0 nor 1 appear in neither grid.
        dvAtributos.RowFilter = "Variables=0"
        dvVariables.RowFilter = "Variables=1"

        GrdAtributos.DataSource = dvAtributos
        GrdVariables.DataSource = dvVariables

        GrdAtributos.Focus()

    End Sub

    Private Sub CargarComboBox()
        Dim objDTMedioControl As New Business.Calidad.MedioControl
        Dim objDTMuestra As New Business.Calidad.Muestra

        ' With an ID of 0 or less, no dropdown is bound and ControlDeProceso does not run.
        If IDOrdenRuta > 0 Then
            Dim DtMedioControl As DataTable = objDTMedioControl.Filter

            Dim dtMuestra As DataTable = objDTMuestra.Filter

            CType(Me.GrdAtributos.Columns("IDMedioControl").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(DtMedioControl, String.Empty)
            ' The same sample table feeds both sample columns in each grid, so both offer the same
            ' choices.
            CType(Me.GrdAtributos.Columns("IDMuestra1").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtMuestra, String.Empty)
            CType(Me.GrdAtributos.Columns("IDMuestra2").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtMuestra, String.Empty)

            CType(Me.GrdVariables.Columns("IDMedioControl").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(DtMedioControl, String.Empty)
            CType(Me.GrdVariables.Columns("IDMuestra1").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtMuestra, String.Empty)
            CType(Me.GrdVariables.Columns("IDMuestra2").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtMuestra, String.Empty)

            ' The Long ID goes through CInt, which throws an OverflowException for IDs above
            ' Integer.MaxValue.
            ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf Business.Calidad.OrdenRutaPauta.ControlDeProceso, CInt(IDOrdenRuta))

            GrdAtributos.Refresh()
            GrdVariables.Refresh()
        End If
    End Sub

    Private Sub ValoresDefectoGrid()

        ' Rows typed into either grid carry the same order ID and pauta type that FiltroForm
        ' filters on, so they still match that filter.
        Me.GrdAtributos.Columns("IDOrdenRuta").DefaultValue = Me.IDOrdenRuta
        Me.GrdAtributos.Columns("TipoPauta").DefaultValue = Business.BusinessEnum.enumTipoPautaCalidad.PautaProceso

        Me.GrdVariables.Columns("IDOrdenRuta").DefaultValue = Me.IDOrdenRuta
        Me.GrdVariables.Columns("TipoPauta").DefaultValue = Business.BusinessEnum.enumTipoPautaCalidad.PautaProceso
    End Sub

    Private Sub ManejoObservaciones(ByRef GridObv As Grid)
        Dim oArea As Janus.Windows.GridEX.GridArea
        Dim oColumn As Janus.Windows.GridEX.GridEXColumn

        With GridObv
            ' Hit-tests the grid at the current mouse position; only data cells react, not the
            ' filter row or headers.
            oArea = .HitTest()

            If oArea = Janus.Windows.GridEX.GridArea.Cell AndAlso oArea <> Janus.Windows.GridEX.GridArea.FilterRow Then
                oColumn = .ColumnFromPoint()

                If Not IsNothing(oColumn) Then
                    Select Case oColumn.Key
                        Case "Texto"
                            Dim dlg As New Cyrinex.Expertis.Application.ERP.CommonClasses.FormularioTexto
                            dlg.Text = "Observaciones"
                            dlg.SoloLectura = False

                            ' Concatenating String.Empty makes an empty cell show as empty text in
                            ' the dialog.
                            dlg.Texto = .GetValue("Texto") & String.Empty

                            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                ' The cell is written only when the dialog returns OK; on cancel
                                ' the old text stays.
                                .SetValue("Texto", dlg.Texto)
                            End If

                            dlg.Dispose()
                        Case "Ensayo"
                            ' The test dialog needs both the pauta line and the characteristic, so
                            ' rows that have not been saved or filled in do nothing.
                            If [Global].Length(.GetValue("IDLineaPautaOF")) > 0 AndAlso [Global].Length(.GetValue("IDCaracteristica")) > 0 Then
                                Dim frmEnsayo As New frmVariablesEnsayo(CStr(.GetValue("IDLineaPautaOF")), CStr(.GetValue("IDCaracteristica")))

                                frmEnsayo.lblEspecificacion.Text = .GetValue("Especificacion") & String.Empty

                                frmEnsayo.ShowDialog()
                                frmEnsayo.Dispose()
                            End If
                    End Select
                End If
            End If

        End With
    End Sub

#End Region

#Region "Manejadores de Eventos"

    Private Sub FrmControlPauta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs after the constructor, so the filter and dropdowns are already in place when the
        ' views are built from the loaded data.
        FiltrosGrid()
        ValoresDefectoGrid()
    End Sub

    Private Sub GridControl1_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdAtributos.AdvSearchSetPredefinedFilter
        ' Keeps advanced searches in each grid within that grid's half of the Variables split.
        e.Filter.Add("Variables", FilterOperator.Equal, 0)
    End Sub

    Private Sub GridControl2_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdVariables.AdvSearchSetPredefinedFilter
        e.Filter.Add("Variables", FilterOperator.Equal, 1)
    End Sub

    Private Sub GridControl1_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdAtributos.AddingRecord
        ' A new row without a characteristic is refused; the column caption is passed as the
        ' argument to the warning text.
        If [Global].Length(Me.GrdAtributos.GetValue("IDCaracteristica")) <= 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, Me.GrdAtributos.Columns("IDCaracteristica").Caption)
            e.Cancel = True
        End If
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdAtributos.Click
        ManejoObservaciones(Me.GrdAtributos)
    End Sub

    Private Sub GridControl2_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GrdVariables.AddingRecord
        If [Global].Length(Me.GrdVariables.GetValue("IDCaracteristica")) <= 0 Then
            ExpertisApp.GenerateMessage("La | es obligatoria.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning, Me.GrdAtributos.Columns("IDCaracteristica").Caption)
            e.Cancel = True
        End If
    End Sub

    Private Sub GridControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdVariables.Click
        ManejoObservaciones(Me.GrdVariables)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Calls UpdateData with True before the form closes; BtnCancelar closes without calling
        ' it.
        UpdateData(True)
        Me.Close()
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

#End Region

End Class
