' Shows the closing rows for one accounting year in a grid. The caller must set the three
' write-only properties before the form loads, because Load reads them. Load looks up the year's
' description and binds the supplied table to the grid. Row formatting then highlights the row
' whose month matches the selected period.
#Region "Imports"

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

#End Region

Public Class frmPrevioReg
    Inherits FormBase

#Region "Declaraciones"
    Private mstrIDEjercicio As String
    Private mdtCierre As DataTable
    Private mintPeriodoSeleccionado As Integer
#End Region

#Region "Propiedades"
    Public WriteOnly Property IDEjercicio() As String
        Set(ByVal Value As String)
            mstrIDEjercicio = Value
        End Set
    End Property
    Public WriteOnly Property DTCierre() As DataTable
        Set(ByVal dt As DataTable)
            mdtCierre = dt
        End Set
    End Property
    Public WriteOnly Property PeriodoSeleccionado() As Integer
        Set(ByVal intIDPeriodoSeleccionado As Integer)
            mintPeriodoSeleccionado = intIDPeriodoSeleccionado
        End Set
    End Property
#End Region

#Region "Eventos"
    Private Sub frmPrevioReg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Me.txtIDEjercicio.Text = Me.mstrIDEjercicio

        With New EjercicioContable
            dt = .SelOnPrimaryKey(Me.mstrIDEjercicio)
        End With

        ' The description label is filled only when the key lookup returns at least one row;
        ' otherwise it keeps its designer text.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.ulblDescEjercicio.Text = CStr(dt.Rows(0).Item("DescEjercicio"))
        End If

        Me.jngCierre.DataSource = Me.mdtCierre
        ' Maps stored values to the checkbox, so 1 shows as checked and 0 as unchecked.
        Me.jngCierre.Columns("Contabilizado").CheckBoxFalseValue = 0
        Me.jngCierre.Columns("Contabilizado").CheckBoxTrueValue = 1

    End Sub

    Private Sub jngCierre_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngCierre.FormattingRow
        ' With the selected period set to 3, only rows whose IDMesCierre equals 3 get the
        ' highlight style; if the property is never set, rows are compared against 0.
        If Cyrinex.Expertis.Engine.Global.AreEquals(e.Row.DataRow("IDMesCierre"), Me.mintPeriodoSeleccionado) Then
            e.Row.RowStyle = jngCierre.FormatStyles("FmtSeleccionado")
        End If
    End Sub

    ''' <summary>
    ''' Both buttons only close the form; neither sets a dialog result here.
    ''' </summary>
    Private Sub cmbSi_cmbNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSi.Click, cmbNo.Click
        Me.Close()
    End Sub
#End Region

End Class
