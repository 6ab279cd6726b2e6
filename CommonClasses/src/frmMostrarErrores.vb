''' <summary>
''' Lists the errors of a process (Business.General.ClassErrors: the elements each concerns and its
''' message) under a message. Set Errores and call ShowDialog, or call Abrir.
''' </summary>
Public Class frmMostrarErrores

    Private mErrores As ClassErrors() = New ClassErrors() {}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The errors listed; never Nothing (Nothing is taken as no errors).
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
    ''' Shows the errors under the message given: as a modal dialog when Modal is True, otherwise
    ''' as a window of its own while the caller goes on.
    ''' </summary>
    Public Sub Abrir(ByVal errores As ClassErrors(), ByVal mensaje As String, ByVal Modal As Boolean)
        Me.Errores = errores
        If Not String.IsNullOrEmpty(mensaje) Then Me.lblMensaje.Text = mensaje
        If Modal Then
            Me.ShowDialog()
        Else
            Me.Show()
        End If
    End Sub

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
            .Columns("MessageError").Width = 400
        End With
    End Sub


    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
