' Company lookup form with two alternative grids. The query handler shows Grid when no category is
' entered and GridCategoria when one is, and clears the hidden grid's checks and data. Checking a
' row writes the current label count into its NEtiquetas column. The toolbar action then asks for
' a start position, builds a label table from the checked rows of whichever grid is visible, and
' opens report LETIQ20. Option Compare Text makes the string tests in this file, such as grid
' names and column keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine

Public Class CIEmpresas
    Inherits CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' The label count starts at 1, so rows checked before the user touches the box get one label
    ''' each.
    ''' </summary>
    Private Sub CIEmpresas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadGridActions()
        Me.nbxNumEtiquetas.Value = 1
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar Etiquetas", AddressOf AccionGenerarEtiquetas)
    End Sub

    Private Sub LoadGridActions()
        ' Both grids get the same action because only one is visible at a time. AccionAbrirEmpresa
        ' uses Grid.Visible to decide which grid to read.
        Me.Grid.Actions.Add("Abrir Cuenta", AddressOf AccionAbrirEmpresa, ExpertisApp.GetIcon("xEmpresas1.ico", Nothing))
        Me.GridCategoria.Actions.Add("Abrir Cuenta", AddressOf AccionAbrirEmpresa, ExpertisApp.GetIcon("xEmpresas1.ico", Nothing))
    End Sub


    ''' <summary>
    ''' The two branches differ only in the grid used. Grid.Visible is the same flag that the query
    ''' handler toggles when the category filter changes.
    ''' </summary>
    Private Sub AccionGenerarEtiquetas()
        If Grid.Visible Then
            If Grid.CheckedRecordsCount = 0 Then
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else

                Dim fPosicion As New frmPosicionEtiqueta20
                Dim n As Integer

                fPosicion.ShowDialog()
                n = fPosicion.mintPosicion

                ' A position of -1 is treated as a cancelled dialog, and nothing is generated. Any
                ' other value is passed on as the start position for the labels.
                If n <> -1 Then
                    Me.Grid.Update()

                    Dim dtEtiquetas As DataTable


                    dtEtiquetas = General.GenerarEtiquetas(n, Me.Grid.CheckedRecords, General.enumTipoDirecEnvio.enumTipoDirecEnvioEmpresa)

                    Dim rptFacturas As New Report("LETIQ20")
                    rptFacturas.DataSource = dtEtiquetas
                    ExpertisApp.OpenReport(rptFacturas)

                    ' Checks are cleared only after a report has been opened. Cancelling the
                    ' position dialog leaves the selection in place for another try.
                    Me.UnCheckAllRecords()
                End If


            End If
        Else
            If Me.GridCategoria.CheckedRecordsCount = 0 Then
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            Else

                Dim fPosicion As New frmPosicionEtiqueta20
                Dim n As Integer

                fPosicion.ShowDialog()
                n = fPosicion.mintPosicion

                If n <> -1 Then
                    Me.GridCategoria.Update()

                    Dim dtEtiquetas As DataTable

                    dtEtiquetas = General.GenerarEtiquetas(n, Me.GridCategoria.CheckedRecords, General.enumTipoDirecEnvio.enumTipoDirecEnvioEmpresa)

                    Dim rptFacturas As New Report("LETIQ20")
                    rptFacturas.DataSource = dtEtiquetas
                    ExpertisApp.OpenReport(rptFacturas)

                    Me.UnCheckAllRecords()
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the MNTEMPRESA maintenance, filtered to the IDEmpresa of the current row in the
    ''' visible grid.
    ''' </summary>
    Private Sub AccionAbrirEmpresa()
        Dim filtro As New Filter
        If Grid.Visible Then
            filtro.Add(New StringFilterItem("IDEmpresa", Me.Grid.GetValue("IDEmpresa")))
        Else
            filtro.Add(New StringFilterItem("IDEmpresa", GridCategoria.GetValue("IDEmpresa")))
        End If

        General.CargarMantenimiento("MNTEMPRESA", filtro, Nothing)
    End Sub

    ''' <summary>
    ''' The equality items are added whatever the box holds. The LIKE items for description,
    ''' activity, town and province are added only when their text is non-empty.
    ''' </summary>
    Private Sub CIEmpresas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.AdvIDEmpresa.Text, FilterType.String)
        If Length(Me.txtDescEmpresa.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescEmpresa", Me.txtDescEmpresa.Text))
        End If

        ' A non-empty category switches the primary object to GridCategoria. Grid's checks and
        ' data source are dropped, so rows checked under the old query cannot be printed from the
        ' hidden grid. Clearing the category on a later query switches back the same way.
        If Length(Me.AdvIDCategoria.Text) > 0 Then
            ' The name test skips the switch when the right grid is already primary, so a repeated
            ' query does not wipe that grid's checks.
            If Not CType(Me.CIPrimaryObject, Janus.Windows.GridEX.GridEX).Name = "GridCategoria" Then
                Me.SetCIPrimaryObject(Me.GridCategoria, False)
                Me.Grid.Visible = False
                Me.GridCategoria.Visible = True
                Me.Grid.UnCheckAllRecords()
                Me.Grid.DataSource = Nothing

            End If
            e.Filter.Add("IDCategoriaEmpresa", FilterOperator.Equal, Me.AdvIDCategoria.Text, FilterType.String)
        Else
            If Not CType(Me.CIPrimaryObject, Janus.Windows.GridEX.GridEX).Name = "Grid" Then
                Me.SetCIPrimaryObject(Me.Grid, False)
                Me.Grid.Visible = True
                Me.GridCategoria.Visible = False
                Me.GridCategoria.UnCheckAllRecords()
                Me.GridCategoria.DataSource = Nothing
            End If

        End If

        e.Filter.Add("IDCNAE", FilterOperator.Equal, Me.AdvIDCNAE.Text, FilterType.String)

        e.Filter.Add("IDFacturacion", FilterOperator.Equal, Me.cmbIDFacturacion.Value, FilterType.String)

        If Length(Me.txtDescActividad.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescActividad", Me.txtDescActividad.Text))
        End If

        If Length(Me.txtPoblacion.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Poblacion", Me.txtPoblacion.Text))
        End If

        If Length(Me.txtProvincia.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("Provincia", Me.txtProvincia.Text))
        End If

    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Grid
            Dim ht As Janus.Windows.GridEX.GridArea = .HitTest()
            ' Only clicks whose hit area is 9 or 13 are handled. The key of the column under the
            ' pointer then chooses the action.
            If ht = 9 Or ht = 13 Then
                Dim c As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                If Not IsNothing(c) Then
                    Dim campo As String = c.Key
                    Select Case campo
                        Case "IconoEmpresa"
                            ' The company card opens only when the row has an IDEmpresa. It is
                            ' shown modally and disposed as soon as it closes.
                            If Length(.GetValue("IDEmpresa")) > 0 Then
                                Dim frmFicha As New FrmFichaEmpresa
                                frmFicha.IDEmpresa = .GetValue("IDEmpresa")
                                frmFicha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Empresa
                                frmFicha.ShowDialog()
                                frmFicha.Dispose()
                            End If
                        Case "Texto"
                            ' Appending String.Empty turns a Nothing cell into an empty string
                            ' before the observations editor gets it. The cell is written back
                            ' only when the returned text differs.
                            Dim strObserv As String = General.AbrirFormObservaciones(.Value("Texto") & String.Empty, True, Nothing)

                            If (.Value("Texto") & String.Empty) <> strObserv & String.Empty Then
                                .SetValue("Texto", strObserv)
                            End If

                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same click handling as Grid_Click, applied to the category grid.
    ''' </summary>
    Private Sub GridCategoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCategoria.Click
        With GridCategoria
            Dim ht As Janus.Windows.GridEX.GridArea = .HitTest()
            If ht = 9 Or ht = 13 Then
                Dim c As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                If Not IsNothing(c) Then
                    Dim campo As String = c.Key
                    Select Case campo
                        Case "IconoEmpresa"
                            If Length(.GetValue("IDEmpresa")) > 0 Then
                                Dim frmFicha As New FrmFichaEmpresa
                                frmFicha.IDEmpresa = .GetValue("IDEmpresa")
                                frmFicha.TipoFicha = FrmFichaEmpresa.enumTipoFicha.Empresa
                                frmFicha.ShowDialog()
                                frmFicha.Dispose()
                            End If
                        Case "Texto"
                            Dim strObserv As String = General.AbrirFormObservaciones(.Value("Texto") & String.Empty, True, Nothing)

                            If (.Value("Texto") & String.Empty) <> strObserv & String.Empty Then
                                .SetValue("Texto", strObserv)
                            End If

                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' NEtiquetas is stamped at the moment a row is checked, not when labels are generated. For
    ''' example, with the box at 3, checking row A stores 3. Changing the box to 1 and checking row
    ''' B stores 1 for B and leaves A at 3. Unchecking leaves the stored value untouched.
    ''' </summary>
    Private Sub CIEmpresas_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        If e.CheckState = CheckStates.Checked Then
            e.Row.DataRow("NEtiquetas") = Me.nbxNumEtiquetas.Value
        End If
    End Sub

    Private Sub CIEmpresas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter restores the default of one label, matching the value set on load.
        Me.nbxNumEtiquetas.Value = 1
    End Sub

    ''' <summary>
    ''' Gives rows checked in GridCategoria the same NEtiquetas stamping, so labels from either grid
    ''' carry a count.
    ''' </summary>
    Private Sub GridCategoria_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GridCategoria.CheckingRecord
        If e.CheckState = CheckStates.Checked Then
            e.Row.DataRow("NEtiquetas") = Me.nbxNumEtiquetas.Value
        End If
    End Sub
End Class
