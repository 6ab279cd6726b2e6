''' <summary>
''' Dialog that shows a text and, unless it is read-only, lets the user edit it. Texto holds the
''' caller's text and takes the edited text only when the dialog is accepted, so a caller that
''' reads Texto after a cancelled dialog gets its own text back.
''' The top panel (pnlEntidad) lists the predefined observations (entity Observacion,
''' tbMaestroObservacion) of an entity; choosing one inserts its text at the cursor. The button
''' btnCrearObservacion stores the text typed as a new predefined observation of that entity.
''' Both are shown while CrearObservaciones is True (the default) and the text is editable.
''' </summary>
Public Class FormularioTexto

    Private Const cnEntidadObservacion As String = "Observacion"
    Private Const cnVistaObservacion As String = "tbMaestroObservacion"

    Private mTexto As String = String.Empty
    Private mSoloLectura As Boolean
    Private mCrearObservaciones As Boolean = True
    Private mCargandoObservaciones As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    ''' <summary>
    ''' The text shown. Setting it fills the edit box; after ShowDialog it holds the edited text
    ''' when the user pressed Aceptar, and the text it was given otherwise.
    ''' </summary>
    Public Property Texto() As String
        Get
            Return mTexto
        End Get
        Set(ByVal Value As String)
            mTexto = Value & String.Empty
            Me.TextBox.Text = mTexto
        End Set
    End Property

    ''' <summary>
    ''' A read-only dialog only shows the text: the box cannot be edited, the observation controls
    ''' are hidden and the only button closes it.
    ''' </summary>
    Public Property SoloLectura() As Boolean
        Get
            Return mSoloLectura
        End Get
        Set(ByVal Value As Boolean)
            mSoloLectura = Value
            Me.TextBox.ReadOnly = Value
            Me.ButtonOK.Visible = Not Value
            Me.ButtonCancel.Text = IIf(Value, "Cerrar", "Cancelar")
            AjustarObservaciones()
        End Set
    End Property

    ''' <summary>
    ''' Whether the predefined observations can be inserted and new ones created from the text.
    ''' </summary>
    Public Property CrearObservaciones() As Boolean
        Get
            Return mCrearObservaciones
        End Get
        Set(ByVal Value As Boolean)
            mCrearObservaciones = Value
            AjustarObservaciones()
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub FormularioTexto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            If Me.pnlEntidad.Visible Then CargarEntidades()
            Me.TextBox.SelectionStart = Me.TextBox.TextLength
            Me.TextBox.SelectionLength = 0
        End If
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        mTexto = Me.TextBox.Text & String.Empty
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmbEntidad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEntidad.ValueChanged
        CargarObservaciones()
    End Sub

    Private Sub cmbEntidad_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEntidad.Leave
        ' A typed entity name, not picked from the list, also loads its observations.
        CargarObservaciones()
    End Sub

    ''' <summary>
    ''' The chosen observation's text goes in at the cursor, replacing any selected text.
    ''' </summary>
    Private Sub cmbObservacion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbObservacion.ValueChanged
        If mCargandoObservaciones OrElse mSoloLectura Then Exit Sub
        Dim drv As DataRowView = TryCast(Me.cmbObservacion.SelectedItem, DataRowView)
        If Not drv Is Nothing Then
            Me.TextBox.SelectedText = drv("DescObservacion") & String.Empty
            Me.TextBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Stores the selected text, or the whole text when nothing is selected, as a new observation
    ''' of the entity chosen, under the code the user types.
    ''' </summary>
    Private Sub btnCrearObservacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrearObservacion.Click
        Dim strEntidad As String = Me.cmbEntidad.Text.Trim
        If strEntidad.Length = 0 Then
            ExpertisApp.GenerateMessage("Indique la Entidad de la Observación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.cmbEntidad.Focus()
            Exit Sub
        End If
        Dim strTexto As String = Me.TextBox.SelectedText & String.Empty
        If strTexto.Length = 0 Then strTexto = Me.TextBox.Text & String.Empty
        If strTexto.Trim.Length = 0 Then
            ExpertisApp.GenerateMessage("No hay texto para crear la Observación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strID As String = Microsoft.VisualBasic.Interaction.InputBox(ExpertisApp.Traslate("Código de la nueva Observación"), Me.btnCrearObservacion.Text).Trim
        If strID.Length = 0 Then Exit Sub

        Dim bhObservacion As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadObservacion)
        Dim dtExiste As DataTable = bhObservacion.SelOnPrimaryKey(strID)
        If Not dtExiste Is Nothing AndAlso dtExiste.Rows.Count > 0 Then
            ExpertisApp.GenerateMessage("La Observación | ya existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, strID)
            Exit Sub
        End If

        ' AddNewForm gives the new row already filled with the entity's defaults.
        Dim dtNueva As DataTable = bhObservacion.AddNewForm()
        Dim drNueva As DataRow = dtNueva.Rows(0)
        drNueva("IDObservacion") = strID
        drNueva("DescObservacion") = strTexto
        drNueva("Entidad") = strEntidad
        bhObservacion.Update(dtNueva)

        ExpertisApp.GenerateMessage("Observación creada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CargarEntidades()
        Me.cmbEntidad.Text = strEntidad
        CargarObservaciones()
    End Sub

#End Region

#Region " Métodos privados "

    Private Sub AjustarObservaciones()
        Dim blnVisible As Boolean = mCrearObservaciones AndAlso Not mSoloLectura
        Me.pnlEntidad.Visible = blnVisible
        Me.btnCrearObservacion.Visible = blnVisible
    End Sub

    ''' <summary>
    ''' The entities that already have predefined observations.
    ''' </summary>
    Private Sub CargarEntidades()
        Dim dtObservaciones As DataTable = New DataEngine().Filter(cnVistaObservacion, New Filter, "Entidad", "Entidad")
        Dim dtEntidades As New DataTable
        dtEntidades.Columns.Add("Entidad", GetType(String))
        If Not dtObservaciones Is Nothing Then
            For Each dr As DataRow In dtObservaciones.Rows
                Dim strEntidad As String = dr("Entidad") & String.Empty
                If strEntidad.Length > 0 AndAlso dtEntidades.Select("Entidad = '" & strEntidad.Replace("'", "''") & "'").Length = 0 Then
                    dtEntidades.Rows.Add(strEntidad)
                End If
            Next
        End If
        Dim strActual As String = Me.cmbEntidad.Text
        Me.cmbEntidad.DisplayMember = "Entidad"
        Me.cmbEntidad.ValueMember = "Entidad"
        Me.cmbEntidad.DataSource = dtEntidades
        If strActual.Length > 0 Then Me.cmbEntidad.Text = strActual
    End Sub

    ''' <summary>
    ''' The observations of the entity in cmbEntidad; none is selected, so loading inserts nothing.
    ''' </summary>
    Private Sub CargarObservaciones()
        Dim strEntidad As String = Me.cmbEntidad.Text.Trim
        mCargandoObservaciones = True
        Try
            If strEntidad.Length = 0 Then
                Me.cmbObservacion.DataSource = Nothing
            Else
                Dim f As New Filter
                f.Add(New StringFilterItem("Entidad", FilterOperator.Equal, strEntidad))
                Dim dt As DataTable = New DataEngine().Filter(cnVistaObservacion, f, "IDObservacion, DescObservacion", "IDObservacion")
                Me.cmbObservacion.DisplayMember = "DescObservacion"
                Me.cmbObservacion.ValueMember = "IDObservacion"
                Me.cmbObservacion.DataSource = dt
            End If
            Me.cmbObservacion.Value = DBNull.Value
        Finally
            mCargandoObservaciones = False
        End Try
    End Sub

#End Region

End Class
