' Maintains the currency list in a grid, with a form action that imports exchange rates through a
' business task and a row action that opens the selected currency's rate history for editing. The
' load handler sets the default date, registers both actions, then caches the two reference
' currencies A and B for today. Their abbreviations title the CambioA and CambioB columns, and
' their IDs are passed to the history dialog, so the load step must run before that dialog opens.
' Option Compare Text makes string comparisons case-insensitive, including the column-key Select
' Case below.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports Janus.Windows.GridEX

Public Class MntoMoneda

    ''' <summary>
    ''' Filled only by LoadConfigCaptionCambio, and read again when the history dialog is built.
    ''' </summary>
    Private mMonedaA As MonedaInfo
    Private mMonedaB As MonedaInfo

    ''' <summary>
    ''' These captions are also the names the actions are registered under.
    ''' </summary>
    Protected cnACCION_IMPORTAR_DIVISAS_BCE As String = "Importar Divisas BCE"
    Protected cnACCION_ACCESO_CAMBIOS As String = "Acceso a Cambios"

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub MntoMoneda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            ' Today is read once at load, so the default date stays the load date while the form
            ' remains open.
            Me.Grid.Columns("FechaCambio").DefaultValue = Today

            LoadFormActions()
            LoadGridActions()

            LoadConfigCaptionCambio()
        End If
    End Sub

    Private Sub LoadConfigCaptionCambio()
        mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Business.General.Moneda.MonedaA, Today.Date)
        mMonedaB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Business.General.Moneda.MonedaB, Today.Date)

        Me.Grid.Columns("CambioA").Caption = ExpertisApp.Traslate("Cambio") & " " & mMonedaA.Abreviatura
        Me.Grid.Columns("CambioB").Caption = ExpertisApp.Traslate("Cambio") & " " & mMonedaB.Abreviatura
    End Sub

    ''' <summary>
    ''' Carga las acciones
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(Me.cnACCION_ACCESO_CAMBIOS, New ActionProcedure(AddressOf EditarHistoricoMoneda), ExpertisApp.GetIcon("date-time.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadFormActions()

        Me.FormActions.Add(Me.cnACCION_IMPORTAR_DIVISAS_BCE, New ActionProcedure(AddressOf AccionImportarDivisas), ExpertisApp.GetIcon("moneybag_euro.ico", Nothing))
    End Sub


    Protected Overridable Sub AccionImportarDivisas()
        Cursor = Cursors.WaitCursor
        ExpertisApp.ExecuteTask(Of Object)(AddressOf Business.General.Moneda.ImportarFicheroDivisasBCE, Nothing)
        ' Reloads the grid so the imported rates appear.
        Me.Requery.InvokeOnClick()
        Cursor = Cursors.Default
    End Sub

    Private Sub EditarHistoricoMoneda()

        Dim mCambios As New frmHistoricoMoneda
        ' The dialog's range defaults to the whole current calendar year, for example 1 January to
        ' 31 December.
        mCambios.cbxFechaDesde.Value = New Date(Date.Today.Year, 1, 1)
        mCambios.cbxFechaHasta.Value = New Date(Date.Today.Year, 12, 31)
        mCambios.pnlBotones.Visible = True

        ' The filter and the new-row default both take the current row's IDMoneda, so rows added
        ' in the dialog belong to that currency.
        mCambios.FilterCriteria = New StringFilterItem("IDMoneda", Me.Grid.GetValue("IDMoneda"))

        mCambios.gridHistoricoMoneda.Columns("IDMoneda").DefaultValue = Me.Grid.Value("IDMoneda")
        mCambios.gridHistoricoMoneda.AllowAddNew = InheritableBoolean.True
        mCambios.gridHistoricoMoneda.AllowEdit = InheritableBoolean.True
        mCambios.gridHistoricoMoneda.AllowDelete = InheritableBoolean.True

        mCambios.gridHistoricoMoneda.Columns("CambioA").Caption = Me.Grid.Columns("CambioA").Caption
        mCambios.gridHistoricoMoneda.Columns("CambioB").Caption = Me.Grid.Columns("CambioB").Caption

        mCambios.mIDMonedaA = mMonedaA.ID
        mCambios.mIDMonedaB = mMonedaB.ID
        ' ShowDialog blocks until the dialog closes; the requery afterwards shows any rates
        ' changed there.
        mCambios.ShowDialog()
        mCambios.Dispose()

        Me.Requery.InvokeOnClick()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell

        With Me.Grid
            Select Case e.Column.Key
                Case "IDMoneda"
                    ' Editing IDMoneda is cancelled on any row whose index is not -1 (the add-new
                    ' row), so existing currencies keep their key.
                    e.Cancel = Not .Row = -1
            End Select
        End With

    End Sub


    ''' <summary>
    ''' A value that is empty or only spaces counts as blank and gets the column default before
    ''' saving.
    ''' </summary>
    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.UpdatingRecord
        'añado esto porque al actualizar no coge el valor por defecto del grid
        If Me.Grid.GetValue("FechaCambio").ToString().Trim.Length = 0 Then
            Me.Grid.SetValue("FechaCambio", Me.Grid.Columns("FechaCambio").DefaultValue)

        End If
    End Sub


    ''' <summary>
    ''' Same fill as on update, applied when a new record is inserted.
    ''' </summary>
    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.AddingRecord
        'añado esto porque al insertar no coge el valor por defecto del grid
        If Me.Grid.GetValue("FechaCambio").ToString().Trim.Length = 0 Then
            Me.Grid.SetValue("FechaCambio", Me.Grid.Columns("FechaCambio").DefaultValue)

        End If
    End Sub

End Class
