' A dialog that collects a harvest (vendimia), an article, a date and a unit cost, which the
' caller reads through the public properties once the form closes. Cancel tells the caller whether
' Accept succeeded; it starts True and only a fully validated Accept clears it. On load, empty
' harvest and date fields get defaults. The article search is limited to article types without
' stock management.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BusinessProcesses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Engine.UI

Public Class frmLanzarCosteVendimiaAgrup

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' Set before InitializeComponent so that any way of closing, other than a validated
        ' Accept, reports the dialog as cancelled.
        blnCancel = True

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Public Property Vendimia() As Long
        Get
            Return Me.cboIDVendimia.Value
        End Get
        Set(ByVal Value As Long)
            Me.cboIDVendimia.Value = Value
        End Set
    End Property

    Public Property IDArticulo() As String
        Get
            Return Me.AdvIdArticulo.Text
        End Get
        Set(ByVal Value As String)
            Me.AdvIdArticulo.Text = Value
        End Set
    End Property
    Public Property Fecha() As DateTime
        Get
            Return Me.cboFecha.Value
        End Get
        Set(ByVal Value As DateTime)
            Me.cboFecha.Value = Value
        End Set
    End Property

    Public Property CosteUnitario() As Double
        Get
            Return Me.ntbCoste.Value
        End Get
        Set(ByVal Value As Double)
            Me.ntbCoste.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays True unless btnAceptar_Click passes every check; the caller reads it through Cancel.
    ''' </summary>
    Private blnCancel As Boolean

    Public ReadOnly Property Cancel() As Boolean
        Get
            Return blnCancel
        End Get
    End Property

    Private Sub frmLanzarCosteVendimia_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults apply only to empty fields, so values the caller set through the properties
        ' before showing the form are kept.
        If Length(Me.cboIDVendimia.Value) = 0 Then
            ' Calls BdgVendimia.UltimaVendimia through ExecuteTask with a placeholder argument,
            ' and shows its result as the default harvest.
            Me.cboIDVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        End If

        If Length(Me.cboFecha.Value) = 0 Then
            Me.cboFecha.Value = Date.Today
        End If

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If Length(Me.cboIDVendimia.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Vendimia es obligatoria.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Length(Me.AdvIdArticulo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El Artículo es obligatorio.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Length(Me.cboFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es obligatoria.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A cost of zero counts as missing, so 0 can never be accepted; this check does not reject
        ' negative values.
        If Me.ntbCoste.Value = 0 Then
            ExpertisApp.GenerateMessage("El Coste es obligatorio.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Cleared only after all four checks pass, just before closing, so Cancel is False only
        ' for complete input.
        Me.blnCancel = False

        Me.Close()

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        ' Closes without touching blnCancel, so Cancel stays True.
        Me.Close()

    End Sub

    Private Sub AdvIdArticulo_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles AdvIdArticulo.NotInList
        ' Rejects a typed value that is not in the filtered list, and warns the user.
        e.Cancel = True
        ExpertisApp.GenerateMessage("El Artículo no existe o tiene Gestión de Stock.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Loads the article types with GestionStock False and limits the search to their distinct
    ''' IDTipo values. For example, if only types A and B lack stock management, only articles of
    ''' type A or B are offered.
    ''' </summary>
    Private Sub AdvIdArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdArticulo.SetPredefinedFilter
        Dim Filter As New Filter
        Dim Dt As DataTable

        Filter.Add(New BooleanFilterItem("GestionStock", False))
        Dt = New TipoArticulo().Filter(Filter, Nothing, Nothing)

        Dim l As List(Of Object) = (From row In Dt.AsEnumerable() _
                          Select row("IDTipo")).Distinct().ToList()
        ' If no such type exists, no filter is added, and the search is then not limited by type.
        If (Not l Is Nothing AndAlso l.Count > 0) Then
            e.Filter.Add(New InListFilterItem("IDTipo", l.ToArray(), FilterType.String))
        End If
    End Sub
End Class
