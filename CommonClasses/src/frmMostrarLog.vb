''' <summary>
''' Result of a process (Business.General.LogProcess): the errors it met and the elements it
''' created, each in a list. Aceptar closes it with DialogResult.OK, Cancelar with Cancel. Set
''' Errores (and Creados) and call ShowDialog, or call Abrir.
''' </summary>
Public Class frmMostrarLog

    Private mErrores As ClassErrors() = New ClassErrors() {}
    Private mCreados As CreateElement() = New CreateElement() {}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The errors listed; Nothing is taken as no errors.
    ''' </summary>
    Public Property Errores() As ClassErrors()
        Get
            Return mErrores
        End Get
        Set(ByVal Value As ClassErrors())
            If Value Is Nothing Then Value = New ClassErrors() {}
            mErrores = Value
            CargarErrores()
        End Set
    End Property

    ''' <summary>
    ''' The elements created; Nothing is taken as none.
    ''' </summary>
    Public Property Creados() As CreateElement()
        Get
            Return mCreados
        End Get
        Set(ByVal Value As CreateElement())
            If Value Is Nothing Then Value = New CreateElement() {}
            mCreados = Value
            CargarCreados()
        End Set
    End Property

    ''' <summary>
    ''' Shows the errors and the created elements, with the message above them when one is given:
    ''' as a modal dialog when Modal is True (its result is returned), otherwise as a window of its
    ''' own while the caller goes on (DialogResult.None is returned).
    ''' </summary>
    Public Function Abrir(ByVal errores As ClassErrors(), ByVal creados As CreateElement(), ByVal mensaje As String, Optional ByVal Modal As Boolean = True) As DialogResult
        Me.Errores = errores
        Me.Creados = creados
        Me.lblMensaje.Text = mensaje & String.Empty
        Me.lblMensaje.Visible = Not String.IsNullOrEmpty(mensaje)
        If Modal Then
            Return Me.ShowDialog()
        Else
            Me.Show()
            Return Windows.Forms.DialogResult.None
        End If
    End Function

    Private Sub CargarErrores()
        Dim dt As New DataTable
        dt.Columns.Add("Elementos", GetType(String))
        dt.Columns.Add("MessageError", GetType(String))
        For Each err As ClassErrors In mErrores
            If Not err Is Nothing Then dt.Rows.Add(err.Elements, err.MessageError)
        Next
        Me.GridErrores.DataSource = dt
        With Me.GridErrores.RootTable
            .Columns("Elementos").Caption = ExpertisApp.Traslate("Elemento")
            .Columns("Elementos").Width = 150
            .Columns("MessageError").Caption = ExpertisApp.Traslate("Error")
            .Columns("MessageError").Width = 420
        End With
        Me.lblErrores.Text = ExpertisApp.Traslate("Errores") & " (" & dt.Rows.Count & ")"
        AjustarPaneles()
    End Sub

    Private Sub CargarCreados()
        Dim dt As New DataTable
        dt.Columns.Add("NElement", GetType(String))
        dt.Columns.Add("ExtraInfo", GetType(String))
        dt.Columns.Add("MessageError", GetType(String))
        For Each elem As CreateElement In mCreados
            If Not elem Is Nothing Then dt.Rows.Add(elem.NElement, elem.ExtraInfo, elem.MessageError)
        Next
        Me.GridCreados.DataSource = dt
        With Me.GridCreados.RootTable
            .Columns("NElement").Caption = ExpertisApp.Traslate("Elemento")
            .Columns("NElement").Width = 150
            .Columns("ExtraInfo").Caption = ExpertisApp.Traslate("Información")
            .Columns("ExtraInfo").Width = 250
            .Columns("MessageError").Caption = ExpertisApp.Traslate("Aviso")
            .Columns("MessageError").Width = 170
        End With
        Me.lblCreados.Text = ExpertisApp.Traslate("Elementos generados") & " (" & dt.Rows.Count & ")"
        AjustarPaneles()
    End Sub

    ''' <summary>
    ''' A list with nothing in it is folded away, so the other one takes the whole window.
    ''' </summary>
    Private Sub AjustarPaneles()
        Dim hayErrores As Boolean = mErrores.Length > 0
        Dim hayCreados As Boolean = mCreados.Length > 0
        Me.splLog.Panel1Collapsed = Not hayErrores AndAlso hayCreados
        Me.splLog.Panel2Collapsed = Not hayCreados
    End Sub


    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
