''' <summary>
''' Answers the modal windows (messages, dialogs) that a screen of 026 opens while a test drives it:
''' each one is recorded (its type and text, and the text of its labels) and closed with the
''' answer asked for (Cancel by default), as a user would.
''' </summary>
Public NotInheritable Class DialogosEmpresa

    Private Shared WithEvents mTimer As Timer
    Private Shared ReadOnly mVistos As New List(Of String)
    Private Shared mRespuesta As DialogResult = DialogResult.Cancel
    Private Shared mAlAbrir As Action(Of Form)

    ''' <summary>The dialogs seen since the last Limpiar.</summary>
    Public Shared ReadOnly Property Vistos() As List(Of String)
        Get
            Return mVistos
        End Get
    End Property

    Public Shared Sub Iniciar()
        If mTimer Is Nothing Then
            mTimer = New Timer With {.Interval = 150}
        End If
        mTimer.Start()
    End Sub

    Public Shared Sub Detener()
        If mTimer IsNot Nothing Then mTimer.Stop()
    End Sub

    ''' <summary>Clears the record; the next dialogs are answered with this result (and, when given, handed first to alAbrir).</summary>
    Public Shared Sub Limpiar(Optional ByVal respuesta As DialogResult = DialogResult.Cancel, Optional ByVal alAbrir As Action(Of Form) = Nothing)
        mVistos.Clear()
        mRespuesta = respuesta
        mAlAbrir = alAbrir
    End Sub

    Private Shared Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim texto As String = f.GetType.Name & ": " & f.Text & " | " & String.Join(" | ", (From c As Control In Todos(f) Where TypeOf c Is System.Windows.Forms.Label AndAlso c.Text.Length > 0 Select c.Text).ToArray)
            mVistos.Add(texto)
            Console.WriteLine("[dialogo] " & texto)
            If mAlAbrir IsNot Nothing Then
                Dim accion As Action(Of Form) = mAlAbrir
                mAlAbrir = Nothing
                accion(f)
                If Not f.Visible Then Continue For
            End If
            f.DialogResult = mRespuesta
        Next
    End Sub

    Private Shared Iterator Function Todos(ByVal c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n As Control In Todos(h)
                Yield n
            Next
        Next
    End Function

End Class
