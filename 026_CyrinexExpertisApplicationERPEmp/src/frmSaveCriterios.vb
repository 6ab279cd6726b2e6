' Lets the user pick an existing saved filter name from a combo box or type a new one. The caller
' sets FiltrosInfo before showing the form, and Load copies those entries into a table bound to
' the combo box. On accept, the text is matched against the descriptions so that IDFiltro gives
' the chosen filter's ID, or -1 for a new name, while texto gives the text itself.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.CRM
Public Class frmSaveCriterios

    Public ReadOnly Property texto() As String
        Get
            Return ComboBox.Text
        End Get
    End Property


    ''' <summary>
    ''' An empty default lets the Load and accept loops run zero times if FiltrosInfo is never set.
    ''' </summary>
    Dim AIDFiltros() As FiltroCISuperior.FiltroSuperiorInfo = New FiltroCISuperior.FiltroSuperiorInfo() {}
    Public WriteOnly Property FiltrosInfo() As FiltroCISuperior.FiltroSuperiorInfo()
        Set(ByVal Value As FiltroCISuperior.FiltroSuperiorInfo())
            AIDFiltros = Value
        End Set
    End Property

    Dim intIDFiltro As Integer = -1
    Public ReadOnly Property IDFiltro() As Integer
        Get
            Return intIDFiltro
        End Get
    End Property

    Private Sub frmSaveCriterios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtComboBox As New DataTable
        dtComboBox.Columns.Add("IDFiltro")
        dtComboBox.Columns.Add("DescFiltro")
        Dim drFila As DataRow

        For Each FiltroSuperior As FiltroCISuperior.FiltroSuperiorInfo In AIDFiltros
            drFila = dtComboBox.NewRow
            drFila("IDFiltro") = FiltroSuperior.IDFiltro
            drFila("DescFiltro") = FiltroSuperior.DescFiltro
            dtComboBox.Rows.Add(drFila)
        Next
        ComboBox.DataSource = dtComboBox

    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Empty text leaves the dialog open with DialogResult unchanged.
        If Length(ComboBox.Text) > 0 Then
            For Each FiltroSuperior As FiltroCISuperior.FiltroSuperiorInfo In AIDFiltros
                ' Under Option Compare Text, "Ventas" equals "VENTAS".
                If ComboBox.Text = FiltroSuperior.DescFiltro Then
                    intIDFiltro = CInt(FiltroSuperior.IDFiltro)
                    Exit For
                End If
                ' Reached only on a non-match, so after the loop intIDFiltro is -1 unless a name
                ' matched.
                intIDFiltro = -1
            Next

            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

End Class
