' Runs a two-step wizard that builds a packing list for the document given by IDAlbaran. The
' caller sets IDAlbaran, IDCliente, DBPacking and DtGrid before the form loads. Step 1 shows the
' lines grid jsgLins, built from DtGrid by FuncionesEtiqueta.DatosPacking, where label quantities
' are edited and copied back into DtGrid's table. Step 2 fills the packages grid jsgBultos, either
' from the saved packing on first entry or by regenerating it from the lines. Step 3 saves through
' a background task and closes. MIntStep, MBlnIniciando and MBlnDataChanged carry the wizard state
' between the button handlers and StepB.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.AlbaranVentaBulto

Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Engine
Partial Public Class frmPackingList

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Declaraciones "
    ''' <summary>
    ''' True from Load until the user presses the back button; while it is set, step 2 loads the
    ''' saved packing instead of regenerating it.
    ''' </summary>
    Dim MBlnIniciando As Boolean
    ''' <summary>
    ''' Set by jsgLins_CellUpdated while it writes computed values back to the grid, so the cell
    ''' handlers ignore those SetValue calls instead of reacting to them again.
    ''' </summary>
    Dim MBlnCancelColUpdate As Boolean
    ''' <summary>
    ''' Grabar saves only when this is True; regenerating packages or editing or deleting package
    ''' rows sets it.
    ''' </summary>
    Dim MBlnDataChanged As Boolean

    ''' <summary>
    ''' 1 is the lines page, 2 the packages page and 3 the save action; cmdSgte raises it and cmdAnt
    ''' lowers it before calling StepB.
    ''' </summary>
    Dim MIntStep As Integer
    Dim MIntIDAlbaran As Integer
    Dim MStrIDCliente As String

    Dim MStrNext As String
    Dim MStrPrevious As String
    Dim MStrOK As String
    ''' <summary>
    ''' The form title as it was at load, to which StepB appends " (1/2)" or " (2/2)".
    ''' </summary>
    Dim MStrCaption As String

    ''' <summary>
    ''' MDtDBPacking holds the previously saved packing rows; MDtGrid is the caller's line table,
    ''' which receives the label quantities edited here.
    ''' </summary>
    Dim MDtDBPacking As DataTable
    Dim MDtGrid As DataTable


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Métodos privados "

    ''' <summary>
    ''' Load reads these values, so they must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property IDAlbaran() As Integer
        Set(ByVal value As Integer)
            MIntIDAlbaran = value
        End Set
    End Property

    Public WriteOnly Property IDCliente() As String
        Set(ByVal value As String)
            MStrIDCliente = value
        End Set
    End Property

    Public WriteOnly Property DBPacking() As DataTable
        Set(ByVal value As DataTable)
            MDtDBPacking = value
        End Set
    End Property

    Public WriteOnly Property DtGrid() As DataTable
        Set(ByVal value As DataTable)
            MDtGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Applies MIntStep to the panels, the buttons and the title; step 3 performs the save rather
    ''' than showing a page.
    ''' </summary>
    Private Sub StepB()
        Dim blnNext As Boolean


        ' The generation order only matters on the lines page, because it is consumed when step 2
        ' regenerates packages.
        cbxOrden.Visible = MIntStep = 1
        lblOrdenarPor.Visible = cbxOrden.Visible

        Select Case MIntStep
            Case 1
                pnlLineas.Visible = True
                pnlBultos.Visible = False
                If cmdSgte.Enabled Then cmdSgte.Focus()
                cmdSgte.Text = "Siguiente ->"
                cmdAnt.Enabled = False
                Me.Text = MStrCaption & " (1/2)"

            Case 2
                pnlLineas.Visible = False
                pnlBultos.Visible = True
                ' No saved packing means regenerate. Saved packing on the first entry means load
                ' it. After going back to step 1, regenerate from the possibly edited lines, which
                ' replaces the saved rows on screen.
                If Not Me.HayPacking Then
                    GenerarBultosDesdeLineas()
                Else
                    If MBlnIniciando Then
                        GenerarBultosDesdeDBPacking()
                    Else
                        GenerarBultosDesdeLineas()
                    End If
                End If
                cmdSgte.Text = "Aceptar"
                cmdAnt.Enabled = True
                Me.Text = MStrCaption & " (2/2)"

            Case 3
                ' If the save does not happen (no changes, empty grids or the user answers No),
                ' the step drops back to 2 and the packages page stays as it is.
                blnNext = Grabar()

                If blnNext Then
                    Me.Close()
                Else
                    MIntStep = 2
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Builds the lines grid from the caller's table; Next stays disabled when that yields no rows,
    ''' so the wizard cannot advance.
    ''' </summary>
    Private Sub Inicializar()
        Dim dtPackingDesdeGrid As DataTable

        cmdSgte.Enabled = False

        If Not MDtGrid Is Nothing Then
            dtPackingDesdeGrid = FuncionesEtiqueta.DatosPacking(MStrIDCliente, MDtGrid)
            cmdSgte.Enabled = Not dtPackingDesdeGrid Is Nothing AndAlso dtPackingDesdeGrid.Rows.Count > 0
            jsgLins.DataSource = dtPackingDesdeGrid
            ' Pushes the label quantities of the freshly built lines into MDtGrid so both tables
            ' agree before any edit.
            ActualizarLineaAlbaran()
        End If
    End Sub

    ''' <summary>
    ''' Returns False when no saved table was supplied, by falling through with the function's
    ''' default value.
    ''' </summary>
    Private Function HayPacking() As Boolean
        If Not MDtDBPacking Is Nothing Then
            Return MDtDBPacking.Rows.Count > 0
        End If
    End Function

    ''' <summary>
    ''' For each grid line, finds the first MDtGrid row with the same IDLineaAlbaran and overwrites
    ''' the two label quantities only where they differ; lines without a match are skipped.
    ''' </summary>
    Private Sub ActualizarLineaAlbaran()
        Dim dtPacking As DataTable = jsgLins.DataSource
        Dim dtGrid As DataTable
        Dim rGrid As DataRow
        Dim aRowGrid As DataRow()

        If Not dtPacking Is Nothing AndAlso dtPacking.Rows.Count > 0 Then
            If Not MDtGrid Is Nothing Then
                dtGrid = MDtGrid

                For Each rGrid In dtPacking.Select
                    aRowGrid = dtGrid.Select("IDLineaAlbaran=" & rGrid("IDLineaAlbaran"))

                    If aRowGrid.Length > 0 Then
                        If aRowGrid(0)("QEtiEmbalaje") <> rGrid("QEtiEmbalaje") Then aRowGrid(0)("QEtiEmbalaje") = rGrid("QEtiEmbalaje")
                        If aRowGrid(0)("QEtiContenedor") <> rGrid("QEtiContenedor") Then aRowGrid(0)("QEtiContenedor") = rGrid("QEtiContenedor")
                    End If
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the packages grid from a copy of the saved rows, using the column layout that
    ''' NewDataTablePacking derives from the lines. Article code and description come from the
    ''' matching line. A saved row whose line is missing keeps those columns empty. With no saved
    ''' rows or no lines, the grid gets an empty table.
    ''' </summary>
    Private Sub GenerarBultosDesdeDBPacking()

        Dim dtBultos As New DataTable
        Dim dtDBPacking As DataTable
        Dim dtGrid As DataTable
        Dim rNewBulto As DataRow
        Dim rOldBulto As DataRow
        Dim aRGrid() As DataRow

        If HayPacking() Then

            dtDBPacking = MDtDBPacking.Copy
            dtGrid = jsgLins.DataSource

            If Not dtGrid Is Nothing AndAlso dtGrid.Rows.Count > 0 Then
                dtBultos = FuncionesEtiqueta.NewDataTablePacking(dtGrid)

                If Not dtDBPacking Is Nothing AndAlso dtDBPacking.Rows.Count > 0 Then
                    For Each rOldBulto In dtDBPacking.Select
                        rNewBulto = dtBultos.NewRow
                        aRGrid = dtGrid.Select("IDLineaAlbaran=" & rOldBulto("IDLineaAlbaran"))

                        If aRGrid.Length > 0 Then
                            rNewBulto("IDArticulo") = aRGrid(0)("IDArticulo")
                            rNewBulto("DescArticulo") = aRGrid(0)("DescArticulo")

                        End If

                        rNewBulto("IDLineaAlbaran") = rOldBulto("IDLineaAlbaran")
                        rNewBulto("NEmbalaje") = rOldBulto("NEmbalaje")
                        rNewBulto("NContenedor") = rOldBulto("NContenedor")
                        rNewBulto("Cantidad") = rOldBulto("Cantidad")

                        dtBultos.Rows.Add(rNewBulto)
                    Next

                End If
            End If

        End If

        jsgBultos.DataSource = dtBultos
    End Sub


    ''' <summary>
    ''' Marks the data as changed unconditionally, so regenerated packages are saved even if the
    ''' user edits nothing. jsgLins.Update commits any pending cell edit first, so generation sees
    ''' the latest quantities. When the order combo has no value, PacIDArticulo is used.
    ''' </summary>
    Private Sub GenerarBultosDesdeLineas()

        Dim DtResult As New DataTable

        MBlnDataChanged = True

        jsgLins.Update()

        If Not jsgLins.DataSource Is Nothing Then

            DtResult = FuncionesEtiqueta.GenerarPacking(jsgLins.DataSource, Cyrinex.Expertis.Engine.Global.Nz(cbxOrden.Value, FuncionesEtiqueta.PackingOrdenGeneracionEnum.PacIDArticulo))

        End If

        jsgBultos.DataSource = DtResult
    End Sub
    ''' <summary>
    ''' Returns True only when there are changes, both grids have rows and the user confirms; every
    ''' other path returns the default False. Packages loaded from the saved packing and left
    ''' untouched therefore do not close the form on Aceptar.
    ''' </summary>
    Private Function Grabar() As Boolean
        If Me.MBlnDataChanged Then
            If jsgLins.RowCount > 0 And jsgBultos.RowCount > 0 Then
                Dim dataLins As DataTable = CType(jsgLins.DataSource, DataTable)
                Dim data As DataTable = CType(jsgBultos.DataSource, DataTable)
                If ExpertisApp.GenerateMessage("Se guardará el Packing List eliminando el actualmente guardado.¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then
                    Dim datosGuardar As DataGuardarPackingList
                    datosGuardar = New DataGuardarPackingList(MIntIDAlbaran, data, dataLins)
                    ' The save runs as an application task with the document id, the packages
                    ' table and the lines table; the changed flag is cleared right after it is
                    ' started.
                    ExpertisApp.ExecuteTask(Of DataGuardarPackingList)(AddressOf GuardarPackingList, datosGuardar)
                    Me.MBlnDataChanged = False
                    Return True
                End If
            End If
        End If
    End Function

#End Region

#Region " Métodos delegados "

    ''' <summary>
    ''' Inicializar must run before the step is chosen, because it enables or disables Next. With a
    ''' saved packing the form opens directly on step 2 while MBlnIniciando is True, so the saved
    ''' rows are shown.
    ''' </summary>
    Private Sub frmPackingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cbxOrden.DataSource = EnumData.EnumView("PackingOrdenGeneracionEnum")
        cbxOrden.Value = 0

        MBlnIniciando = True

        MStrCaption = Me.Text

        MStrNext = cmdSgte.Text

        MStrPrevious = cmdAnt.Text

        Inicializar()

        MIntStep = IIf(HayPacking() = False, 1, 2)

        StepB()

    End Sub


    ''' <summary>
    ''' When either label-quantity column is edited with a non-empty value, writes it as a Double
    ''' into the MDtGrid row with the same IDLineaAlbaran, keeping the caller's table in step with
    ''' the grid.
    ''' </summary>
    Private Sub jsgLins_UpdatingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jsgLins.UpdatingCell

        Dim aRow() As DataRow
        Dim dtPacking As DataTable

        If Not MBlnCancelColUpdate Then
            With jsgLins

                Select Case e.Column.Index
                    Case .Columns("QEtiEmbalaje").Index, _
                         .Columns("QEtiContenedor").Index

                        If Length(.GetValue(e.Column.Index)) Then
                            If Not MDtGrid Is Nothing Then
                                dtPacking = MDtGrid
                                aRow = dtPacking.Select("IDLineaAlbaran=" & .GetValue(.Columns("IDLineaAlbaran").Index))

                                If aRow.Length > 0 Then
                                    If aRow(0)(.Columns(e.Column.Index).DataMember) <> .GetValue(e.Column.Index) Then _
                                        aRow(0)(.Columns(e.Column.Index).DataMember) = CDbl(.GetValue(e.Column.Index))
                                End If
                            End If

                        End If
                End Select

            End With
        End If

    End Sub
    ''' <summary>
    ''' Keeps each pair of columns consistent with the served quantity QServida. Editing
    ''' QEtiEmbalaje recomputes QEmbalaje and vice versa, and the same holds for QEtiContenedor and
    ''' QContenedor, via FuncionesEtiqueta.NumeroEtiquetas. A zero or empty edited value leaves its
    ''' partner as read. Empty cells count as zero, and all four values are written back.
    ''' </summary>
    Private Sub jsgLins_CellUpdated(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgLins.CellUpdated
        Dim QEmbalajes As Double
        Dim QEtiEmbalajes As Integer
        Dim QEtiContenedor As Integer
        Dim QContenedor As Integer
        Dim QEmbalaje As Integer
        Dim intCol As Integer

        If Not MBlnCancelColUpdate Then
            With jsgLins
                intCol = .Col
                ' Acts only when the updated column is the one at the current column position.
                If e.Column.Index = jsgLins.Columns.GetColumnInPosition(intCol).Index Then
                    If Length(.GetValue("QServida")) Then
                        QEmbalajes = CDbl(.GetValue("QServida"))
                    End If

                    If Length(.GetValue("QEtiContenedor")) Then
                        QEtiContenedor = CInt(.GetValue("QEtiContenedor"))
                    End If

                    If Length(.GetValue("QEtiEmbalaje")) Then
                        QEtiEmbalajes = CInt(.GetValue("QEtiEmbalaje"))
                    End If

                    If Length(.GetValue("QEmbalaje")) Then
                        QEmbalaje = CInt(.GetValue("QEmbalaje"))
                    End If

                    If Length(.GetValue("QContenedor")) Then
                        QContenedor = CInt(.GetValue("QContenedor"))
                    End If

                    ' Raised around the four SetValue calls so their own update events skip this
                    ' recomputation.
                    MBlnCancelColUpdate = True
                    Select Case .Columns(e.Column.Index).Key
                        Case "QEtiEmbalaje"
                            If QEtiEmbalajes > 0 Then
                                QEmbalaje = FuncionesEtiqueta.NumeroEtiquetas(QEmbalajes, QEtiEmbalajes)
                            End If

                        Case "QEmbalaje"
                            If QEmbalaje > 0 Then
                                QEtiEmbalajes = FuncionesEtiqueta.NumeroEtiquetas(QEmbalajes, QEmbalaje)
                            End If

                        Case "QEtiContenedor"
                            If QEtiContenedor > 0 Then
                                QContenedor = FuncionesEtiqueta.NumeroEtiquetas(QEmbalajes, QEtiContenedor)
                            End If

                        Case "QContenedor"
                            If QContenedor > 0 Then
                                QEtiContenedor = FuncionesEtiqueta.NumeroEtiquetas(QEmbalajes, QContenedor)
                            End If
                    End Select

                    .SetValue("QEtiContenedor", QEtiContenedor)
                    .SetValue("QEtiEmbalaje", QEtiEmbalajes)
                    .SetValue("QEmbalaje", QEmbalaje)
                    .SetValue("QContenedor", QContenedor)

                    MBlnCancelColUpdate = False
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Any edit to a package row makes Grabar save it.
    ''' </summary>
    Private Sub jsgBultos_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgBultos.CellValueChanged
        MBlnDataChanged = True
    End Sub

    ''' <summary>
    ''' Deleting package rows also counts as a change to be saved.
    ''' </summary>
    Private Sub jsgBultos_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgBultos.RecordsDeleted
        MBlnDataChanged = True
    End Sub

    ''' <summary>
    ''' Step 3 is the last one; StepB performs the save there, and no further step follows.
    ''' </summary>
    Private Sub cmdSgte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSgte.Click
        If MIntStep < 3 Then
            MIntStep += 1
            StepB()
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing MBlnIniciando makes the next visit to step 2 regenerate packages from the lines
    ''' instead of reloading the saved packing.
    ''' </summary>
    Private Sub cmdAnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnt.Click
        If MIntStep > 0 Then
            MIntStep -= 1
            MBlnIniciando = False
            StepB()
        End If
    End Sub
#End Region

End Class
