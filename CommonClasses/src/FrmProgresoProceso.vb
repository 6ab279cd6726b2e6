''' <summary>
''' Runs a long process on a worker thread while a modal window shows its message and a moving
''' progress bar, so the screen that started it stays painted and the user cannot start anything
''' else. Start returns when the process ends, with what the process returned; an exception of
''' the process is thrown again to the caller of Start.
''' </summary>
Public Class FrmProgresoProceso

    Private mProceso As [Delegate]
    Private mParametros As Object()
    Private mResultado As Object
    Private mError As Exception
    Private mTerminado As Boolean
    Private mHilo As System.Threading.Thread

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the process, a method without arguments.
    ''' </summary>
    Public Overloads Function Start(ByVal proceso As System.Threading.ThreadStart, ByVal mensaje As String, ByVal titulo As String) As Object
        Return Start(CType(proceso, [Delegate]), Nothing, mensaje, titulo)
    End Function

    ''' <summary>
    ''' Runs the process with the arguments in parametros, in the order of its parameters
    ''' (Nothing for a method without arguments), and returns its result (Nothing for a Sub).
    ''' </summary>
    Public Overloads Function Start(ByVal proceso As [Delegate], ByVal parametros As Object(), ByVal mensaje As String, ByVal titulo As String) As Object
        mProceso = proceso
        mParametros = parametros
        mResultado = Nothing
        mError = Nothing
        mTerminado = False

        Me.Text = titulo & String.Empty
        Me.lblMensaje.Text = ExpertisApp.Traslate(mensaje & String.Empty)

        Dim cursorAnterior As Cursor = Cursor.Current
        Try
            Me.ShowDialog()
        Finally
            Cursor.Current = cursorAnterior
        End Try

        ' The worker closes the window only when it ends; a window closed some other way waits for
        ' it here, so the caller never goes on with the process still running.
        If Not mHilo Is Nothing AndAlso mHilo.IsAlive Then mHilo.Join()

        If Not mError Is Nothing Then
            If TypeOf mError Is System.Reflection.TargetInvocationException AndAlso Not mError.InnerException Is Nothing Then
                Throw mError.InnerException
            End If
            Throw mError
        End If
        Return mResultado
    End Function

    Private Sub FrmProgresoProceso_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If mProceso Is Nothing Then
            mTerminado = True
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        mHilo = New System.Threading.Thread(AddressOf EjecutarProceso)
        mHilo.IsBackground = True
        ' Processes may open files or dialogs of their own, which need a single-threaded apartment.
        mHilo.SetApartmentState(System.Threading.ApartmentState.STA)
        mHilo.CurrentCulture = System.Threading.Thread.CurrentThread.CurrentCulture
        mHilo.CurrentUICulture = System.Threading.Thread.CurrentThread.CurrentUICulture
        mHilo.Start()
    End Sub

    Private Sub EjecutarProceso()
        Try
            ExpertisApp.SetContext()
            If mParametros Is Nothing OrElse mParametros.Length = 0 Then
                mResultado = mProceso.DynamicInvoke(Nothing)
            Else
                mResultado = mProceso.DynamicInvoke(mParametros)
            End If
        Catch ex As Exception
            mError = ex
        Finally
            mTerminado = True
            Try
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Catch ex As InvalidOperationException
                ' The window is already gone; Start waits for this thread and goes on.
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The user cannot close the window while the process runs.
    ''' </summary>
    Private Sub FrmProgresoProceso_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not mTerminado AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

End Class
