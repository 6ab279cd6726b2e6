Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

''' <summary>
''' The year and period of the seals' history that BdgCIHistoricoPrecintas acts on; with Presentar, also the
''' date its declaration was presented (left empty: the declaration is unmarked).
''' </summary>
Public Class frmFecha

    Private mPresentar As Boolean

    Public Property Presentar() As Boolean
        Get
            Return mPresentar
        End Get
        Set(ByVal value As Boolean)
            mPresentar = value
        End Set
    End Property

    Public ReadOnly Property Año() As Integer
        Get
            Return CInt(txtAño.Text)
        End Get
    End Property

    Public ReadOnly Property Periodo() As Integer
        Get
            Return CInt(txtPeriodo.Text)
        End Get
    End Property

    Public ReadOnly Property FechaPresentacion() As Nullable(Of Date)
        Get
            Dim fecha As Object = CldFechaPresentacion.Value
            If Not Presentar OrElse Length(fecha) = 0 Then Return Nothing
            Return CDate(fecha)
        End Get
    End Property

    Private Sub frmFecha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAño.Text = Date.Today.Year
        lblFechaPresentacion.Visible = Presentar
        CldFechaPresentacion.Visible = Presentar
        If Presentar Then CldFechaPresentacion.Value = Date.Today
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim n As Integer
        ' Leaving DialogResult unset on a missing year or period keeps the dialog open.
        If Not Integer.TryParse(txtAño.Text, n) Then
            ExpertisApp.GenerateMessage("El Ejercicio es un campo Obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not Integer.TryParse(txtPeriodo.Text, n) Then
            ExpertisApp.GenerateMessage("El Periodo es un campo Obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
