' Modal dialog that shows and edits the recommended and adopted actions for one cause, each loaded
' into its own grid through DataEngine views filtered by the cause ID. Callers open it through
' AbrirFrmAMFEAcciones, which stores the cause ID and a multiplier in fields that the grid
' handlers read later. New rows in both grids default their IDCausa column to the stored ID. In
' the adopted grid, editing Ocurrencia recalculates NPR with the multiplier. Recommended rows need
' a responsible before they can be added or changed, and Accept saves and closes.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAMFEAcciones

    ''' <summary>
    ''' Cause ID for this dialog, used as the default IDCausa of new rows in both grids.
    ''' </summary>
    Private mintIDCausa As Integer
    ''' <summary>
    ''' Factor applied to Ocurrencia to derive NPR in the adopted grid.
    ''' </summary>
    Private mdblMaximas As Double

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Stores both values before the grids are bound and the dialog is shown, because the grid
    ''' handlers depend on them.
    ''' </summary>
    Public Sub AbrirFrmAMFEAcciones(ByVal IntIDCausa As Integer, ByVal dblMaximas As Double)
        mintIDCausa = IntIDCausa
        mdblMaximas = dblMaximas

        Dim objBE As New DataEngine
        Dim objFilter As New Filter

        ' One filter serves both views, so each grid shows only rows of this cause.
        objFilter.Add("IDCausa", IntIDCausa)
        Me.GridRecomendada.DataSource = objBE.Filter("vFrmAMFERecomendada", objFilter, Nothing, Nothing, False, False)
        Me.GridAdoptada.DataSource = objBE.Filter("vFrmAMFEMntoAdoptada", objFilter, Nothing, Nothing, False, False)

        Me.ShowDialog()

    End Sub

    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        UpdateData(True)
        Me.Close()
    End Sub

    Private Sub GridRecomendada_FormattingColumns() Handles GridRecomendada.FormattingColumns
        GridRecomendada.Columns("IDCausa").DefaultValue = mintIDCausa
    End Sub

    Private Sub GridAdoptada_FormattingColumns() Handles GridAdoptada.FormattingColumns
        GridAdoptada.Columns("IDCausa").DefaultValue = mintIDCausa
    End Sub

    Private Sub GridAdoptada_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GridAdoptada.UpdatingCell
        With GridAdoptada
            Select Case e.Column.Key
                Case "Ocurrencia"
                    ' Ocurrencia 4 with mdblMaximas 20 gives NPR 80, and an empty Ocurrencia
                    ' counts as 0, so NPR becomes 0.
                    .Value("NPR") = Nz(e.Value, 0) * mdblMaximas
            End Select
        End With
    End Sub

    Private Sub GridRecomendada_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridRecomendada.AddingRecord
        ' The same check runs on update, so the responsible cannot be cleared later, and
        ' cancelling rejects the row.
        If Length(GridRecomendada.GetValue("IDResponsable")) = 0 Then
            ExpertisApp.GenerateMessage("El responsable es un dato obligatorio. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub GridRecomendada_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridRecomendada.UpdatingRecord
        If Length(GridRecomendada.GetValue("IDResponsable")) = 0 Then
            ExpertisApp.GenerateMessage("El responsable es un dato obligatorio. Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub frmAMFEAcciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCaptions()
    End Sub

#Region " Métodos Auxiliares "

    Private Sub LoadCaptions()
        Me.uiPanel1.Text = ExpertisApp.Traslate("Acción Recomendada")
        Me.uiPanel2.Text = ExpertisApp.Traslate("Acción Adoptada")
    End Sub

#End Region

End Class
