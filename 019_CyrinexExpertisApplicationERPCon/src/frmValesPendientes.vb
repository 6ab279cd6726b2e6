' Lets the user pick one pending voucher from a grid, which is filled on load from the view
' vFrmTPVValesPendientes with no filter. Double-clicking a row stores its IDVale and closes the
' form, and the caller then reads it through Vale. The observations column shows that row's notes
' in a read-only dialog.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class frmValesPendientes
    Private IDVale As String = String.Empty

    Public ReadOnly Property Vale() As String
        Get
            Return IDVale
        End Get
    End Property

    Private Sub LoadDatos()
        Dim dt As DataTable
        dt = New DataEngine().Filter("vFrmTPVValesPendientes", CType(Nothing, IFilter), Nothing, Nothing, False, False)
        GrdValesPend.DataSource = dt
    End Sub

    Private Sub frmValesPendientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub frmValesPendientes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        BtnCerrar.Focus()
    End Sub

    Private Sub frmValesPendientes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape, Keys.F12
                Me.Close()
        End Select
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' Setting DialogResult on a modal form closes it and leaves Vale unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub GrdValesPend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdValesPend.Click
        Dim GridArea As Janus.Windows.GridEX.GridArea = GrdValesPend.HitTest()
        Dim Columna As Janus.Windows.GridEX.GridEXColumn
        Dim frm As FormularioTexto

        ' Only clicks on data cells are handled, so clicks on headers or empty grid space do
        ' nothing.
        If GridArea = Janus.Windows.GridEX.GridArea.Cell Then
            Columna = GrdValesPend.ColumnFromPoint()

            If Not IsNothing(Columna) AndAlso Columna.Key = "BtnObservaciones" Then
                frm = New FormularioTexto()
                frm.SoloLectura = True
                frm.pnlEntidad.Visible = False
                frm.btnCrearObservacion.Visible = False
                ' Concatenating with an empty string turns a null or DBNull observation into empty
                ' text.
                frm.Texto = GrdValesPend.GetValue("Observaciones") & String.Empty
                frm.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' DialogResult is not set here, so under ShowDialog Close returns Cancel just like the close
    ''' button does, and only a non-empty Vale tells the two apart.
    ''' </summary>
    Private Sub GrdValesPend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdValesPend.DoubleClick
        IDVale = CStr(GrdValesPend.Value("IDVale"))
        Me.Close()
    End Sub
End Class
