''' <summary>
''' A report service page on a dashboard: the page at its URL (OptionsSource) shown in its cell
''' (LayoutSource). While the dashboard is designed, a right click opens FrmConfigReportService to
''' change the URL or remove the control.
''' </summary>
Public Class CtrlMgrReportService

    Public Event BorrarControl(ByVal Col As Integer, ByVal Row As Integer)

    ''' <summary>The saved setting of the control: the page's URL.</summary>
    Public Structure DataOptionsSource
        Dim URL As String
        Sub New(ByVal URL As String)
            Me.URL = URL
        End Sub
    End Structure

    ''' <summary>The control's cell and span; Row and Col are what BorrarControl reports.</summary>
    Public Structure DataLayoutSource
        Dim Row As Integer
        Dim Col As Integer
        Dim RowSpan As Integer
        Dim ColSpan As Integer
        Sub New(ByVal Row As Integer, ByVal Col As Integer, ByVal RowSpan As Integer, ByVal ColSpan As Integer)
            Me.Row = Row
            Me.Col = Col
            Me.RowSpan = RowSpan
            Me.ColSpan = ColSpan
        End Sub
    End Structure

    Private MOptionsSource As DataOptionsSource
    Private MLayoutSource As DataLayoutSource
    Private MEstadoDiseño As Boolean
    Private MUpdate As Boolean

    Public Property OptionsSource() As DataOptionsSource
        Get
            Return Me.MOptionsSource
        End Get
        Set(ByVal Value As DataOptionsSource)
            Me.MOptionsSource = Value
        End Set
    End Property

    Public Property LayoutSource() As DataLayoutSource
        Get
            Return Me.MLayoutSource
        End Get
        Set(ByVal Value As DataLayoutSource)
            Me.MLayoutSource = Value
        End Set
    End Property

    Public WriteOnly Property EstadoDiseño() As Boolean
        Set(ByVal Value As Boolean)
            Me.MEstadoDiseño = Value
        End Set
    End Property

    ''' <summary>Whether the last configuration changed the URL.</summary>
    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return Me.MUpdate
        End Get
    End Property

    ''' <summary>The options stored for the control (the text between &lt;URL&gt; and &lt;/URL&gt;).</summary>
    Public Function GetOptionsSource(ByVal StrOptions As String) As DataOptionsSource
        Dim Source As New DataOptionsSource
        Dim Inicio As Integer = StrOptions.IndexOf("<URL>")
        Dim Fin As Integer = StrOptions.IndexOf("</URL>")
        If Inicio <> -1 AndAlso Fin > Inicio Then Source.URL = StrOptions.Substring(Inicio + 5, Fin - (Inicio + 5))
        Return Source
    End Function

    ''' <summary>Keeps the options and shows the page of their URL.</summary>
    Public Sub SetSource(ByVal Source As DataOptionsSource)
        Me.MOptionsSource = Source
        Me.LblURL.Text = Source.URL
        If Length(Source.URL) > 0 Then Me.WebReport.Navigate(Source.URL)
    End Sub

    Public Sub SetToolTip()
        Tips.SetToolTip(Me.LblURL, "URL: " & MOptionsSource.URL)
    End Sub

    ''' <summary>In design, opens the configuration; otherwise does nothing and gives False.</summary>
    Public Function MostrarConfiguracion() As Boolean
        If MEstadoDiseño Then Return AbrirForm()
        Return False
    End Function

    ''' <summary>
    ''' True after OK (the new URL shown, or the control's removal raised), False on Cancel.
    ''' </summary>
    Private Function AbrirForm() As Boolean
        Using Frm As New FrmConfigReportService
        Frm.URL = MOptionsSource.URL
        If Frm.ShowDialog() = DialogResult.OK Then
            If Frm.BorrarControl Then
                RaiseEvent BorrarControl(MLayoutSource.Col, MLayoutSource.Row)
            Else
                MUpdate = Frm.UpdateForm
                SetSource(New DataOptionsSource(Frm.URL))
                SetToolTip()
            End If
            Return True
        End If
        End Using
        Return False
    End Function

    Private Sub CtrlMgrReportService_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LblURL.MouseUp, Me.MouseUp
        If e.Button = MouseButtons.Right AndAlso MEstadoDiseño Then AbrirForm()
    End Sub

End Class
