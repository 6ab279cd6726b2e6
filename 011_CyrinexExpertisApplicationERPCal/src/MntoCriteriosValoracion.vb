' Maintains valuation criteria in a grid. On Load, the TipoCriterio value list is filled first,
' then default values are set for new rows. Editing rules lock rows flagged Sistema and the
' IDCriterio and Sistema columns. For the breakdown, report-breakdown and exclusive criterion
' types, a row that has an IDCriterio shows an icon in AbrirDesglose, and clicking that cell opens
' frmCriterioValoracionLinea. Grid_Click and Grid_FormattingRow test the same three types, so
' change both together.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio.Trazabilidad

Partial Public Class MntoCriteriosValoracion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Eventos "

    Private Sub MntoCriteriosValoracion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadDatos()
    End Sub


#End Region

#Region " Enums "
    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumCriteriosCalidad", Me.Grid.Columns("TipoCriterio"))
    End Sub
#End Region

#Region " LoadDatos "

    Private Sub LoadDatos()
        Me.Grid.Columns("Sistema").DefaultValue = False
        Me.Grid.Columns("TipoCriterio").DefaultValue = enumCriteriosCalidad.CriterioManual

        Dim objDemerito As New Cyrinex.Expertis.Business.Calidad.Demerito
        ' The first row supplies the correct default and the last row the incorrect one; with rows
        ' D1, D2, D3 these are D1 and D3, and a single row gives both.
        Dim dtDem As DataTable = objDemerito.Filter(, , "IDDemerito")
        ' With no demerit rows, neither demerit column gets a default.
        If Not dtDem Is Nothing AndAlso dtDem.Rows.Count > 0 Then
            Me.Grid.Columns("IDDemeritoCorrecto").DefaultValue = dtDem.Rows(0)("IDDemerito")
            Me.Grid.Columns("IDDemeritoIncorrecto").DefaultValue = dtDem.Rows(dtDem.Rows.Count - 1)("IDDemerito")
        End If

        Me.Grid.Columns("FactorAPonderar").DefaultValue = 0
    End Sub

#End Region

#Region " Configuración de Columnas "

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' EditType is a setting for the whole column, and nothing here resets it, so Sistema stays
        ' NoEdit from this point on.
        If Me.Grid.Row = -1 Then
            Me.Grid.Columns("Sistema").EditType = Janus.Windows.GridEX.EditType.NoEdit
        ElseIf CBool(Me.Grid.GetValue("Sistema")) Then
            e.Cancel = True
        Else
            Select Case e.Column.Key
                ' For other rows, only these two columns are locked.
                Case "IDCriterio", "Sistema"
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            ' Clicks outside a cell or record area, such as on headers, are ignored.
            If (CType(.HitTest, Janus.Windows.GridEX.GridArea) = Janus.Windows.GridEX.GridArea.Cell OrElse _
                CType(.HitTest, Janus.Windows.GridEX.GridArea) = Janus.Windows.GridEX.GridArea.Record) Then
                Dim gex As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not IsNothing(gex) Then
                    ' A row with no TipoCriterio value opens nothing.
                    If Not .GetValue("TipoCriterio") Is Nothing Then
                        Select Case gex.Key
                            Case "AbrirDesglose"
                                Select Case CInt(.GetValue("TipoCriterio"))
                                    Case enumCriteriosCalidad.CriterioDesglose, enumCriteriosCalidad.DesgloseReporte, enumCriteriosCalidad.CriterioExclusivo
                                        ' A row without an IDCriterio has nothing to open, which
                                        ' matches the missing icon.
                                        If Length(.GetValue("IDCriterio")) > 0 Then
                                            Dim Frm As New frmCriterioValoracionLinea
                                            Frm.AbrirCriterioValLinea(.GetValue("IDCriterio"), .GetValue("DescCriterio").ToString, CInt(.GetValue("TipoCriterio")), True)
                                        End If
                                End Select
                        End Select
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' The same three types as in Grid_Click get image 0 only when IDCriterio is present; -1
        ' clears the icon.
        Select Case CInt(e.Row.Cells("TipoCriterio").Value)
            Case enumCriteriosCalidad.CriterioDesglose, enumCriteriosCalidad.DesgloseReporte, enumCriteriosCalidad.CriterioExclusivo
                If Length(e.Row.Cells("IDCriterio").Value) > 0 Then
                    e.Row.Cells("AbrirDesglose").ImageIndex = 0
                Else
                    e.Row.Cells("AbrirDesglose").ImageIndex = -1
                End If
            Case Else
                e.Row.Cells("AbrirDesglose").ImageIndex = -1
        End Select
    End Sub

#End Region

End Class
