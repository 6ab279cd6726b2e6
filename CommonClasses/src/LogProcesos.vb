''' <summary>
''' Shows the log of a process (a table made by CommonMembers.CrearLogDataSource): one line per
''' element created or error, with where the error happened and its message.
''' </summary>
Public Class LogProcesos

    Private mDataSource As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The log lines (columns ElementsCreated, LocationError, Message).</summary>
    Public Property DataSource() As DataTable
        Get
            Return mDataSource
        End Get
        Set(ByVal value As DataTable)
            mDataSource = value
            GridLog.SetDataBinding(value, String.Empty)
            GridLog.RetrieveStructure()
            If Not value Is Nothing Then
                Titulo("ElementsCreated", "Resultado", 360)
                Titulo("LocationError", "Elemento", 120)
                Titulo("Message", "Mensaje", 300)
            End If
        End Set
    End Property

    Private Sub Titulo(ByVal Columna As String, ByVal Texto As String, ByVal Ancho As Integer)
        If GridLog.RootTable.Columns.Contains(Columna) Then
            GridLog.RootTable.Columns(Columna).Caption = Engine.UI.ExpertisApp.Traslate(Texto)
            GridLog.RootTable.Columns(Columna).Width = Ancho
        End If
    End Sub

    Private Sub LogProcesos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Engine.UI.ExpertisApp.Traslate(Me.Text)
        cmdAceptar.Text = Engine.UI.ExpertisApp.Traslate(cmdAceptar.Text)
    End Sub

End Class
