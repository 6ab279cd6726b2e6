''' <summary>
''' Finds active articles by their five characteristics (IDCaracteristicaArticulo1..5 of the
''' article, each a value of tbCaracteristicaArticuloN) and by a part of their description. With
''' AccAnadirArticulo set, Añadir Artículo (or a double click on an article) closes the window with
''' DialogResult.OK and IDArticulo holds the article chosen.
''' </summary>
Public Class CIBusquedaCaracteristicas

    Private Const cnVistaArticulos As String = "tbMaestroArticulo"
    Private Const cnNumCaracteristicas As Integer = 5

    Private mAccAnadirArticulo As Boolean
    Private mIDArticulo As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Whether an article can be chosen and handed back to the caller.
    ''' </summary>
    Public Property AccAnadirArticulo() As Boolean
        Get
            Return mAccAnadirArticulo
        End Get
        Set(ByVal Value As Boolean)
            mAccAnadirArticulo = Value
            Me.btnAnadirArticulo.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' The article chosen; Nothing until one is.
    ''' </summary>
    Public ReadOnly Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
    End Property

    Private Function AdvCaracteristica(ByVal numero As Integer) As AdvSearch
        Select Case numero
            Case 1 : Return Me.AdvCaracteristica1
            Case 2 : Return Me.AdvCaracteristica2
            Case 3 : Return Me.AdvCaracteristica3
            Case 4 : Return Me.AdvCaracteristica4
            Case Else : Return Me.AdvCaracteristica5
        End Select
    End Function

    ''' <summary>
    ''' The active articles with every characteristic given and the description text, if any.
    ''' </summary>
    Private Sub Buscar()
        Dim f As New Filter
        f.Add(New BooleanFilterItem("Activo", FilterOperator.Equal, True))
        Dim hayCriterio As Boolean
        For i As Integer = 1 To cnNumCaracteristicas
            Dim valor As Object = AdvCaracteristica(i).Value
            If Cyrinex.Expertis.Engine.[Global].Length(valor) > 0 Then
                f.Add(New StringFilterItem("IDCaracteristicaArticulo" & i, FilterOperator.Equal, valor))
                hayCriterio = True
            End If
        Next
        Dim strDesc As String = Me.txtDescArticulo.Text.Trim
        If strDesc.Length > 0 Then
            f.Add(New LikeFilterItem("DescArticulo", "%" & strDesc & "%"))
            hayCriterio = True
        End If
        If Not hayCriterio Then
            ExpertisApp.GenerateMessage("Indique alguna Característica o parte de la Descripción del Artículo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strCampos As String = "IDArticulo, DescArticulo"
        For i As Integer = 1 To cnNumCaracteristicas
            strCampos &= ", IDCaracteristicaArticulo" & i
        Next
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As DataTable = New DataEngine().Filter(cnVistaArticulos, f, strCampos, "IDArticulo")
            Me.GridArticulos.DataSource = dt
            With Me.GridArticulos.RootTable
                .Columns("IDArticulo").Caption = ExpertisApp.Traslate("Artículo")
                .Columns("DescArticulo").Caption = ExpertisApp.Traslate("Descripción")
                .Columns("DescArticulo").Width = 250
                For i As Integer = 1 To cnNumCaracteristicas
                    .Columns("IDCaracteristicaArticulo" & i).Caption = ExpertisApp.Traslate("Caract.") & " " & i
                Next
            End With
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay Artículos con las Características indicadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SeleccionarArticulo()
        If Not mAccAnadirArticulo Then Exit Sub
        Dim valor As Object = Nothing
        If Me.GridArticulos.Row >= 0 Then valor = Me.GridArticulos.GetValue("IDArticulo")
        If Cyrinex.Expertis.Engine.[Global].Length(valor) = 0 Then
            ExpertisApp.GenerateMessage("Seleccione un Artículo.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        mIDArticulo = valor & String.Empty
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub

    Private Sub btnAnadirArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnadirArticulo.Click
        SeleccionarArticulo()
    End Sub

    Private Sub GridArticulos_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticulos.DoubleClick
        SeleccionarArticulo()
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
