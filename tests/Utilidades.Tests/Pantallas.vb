''' <summary>
''' What the tests of the utilities screens (144, 187, 181, 128)
''' share: the controls of a form by name, the values of a grid's column, the modal dialogs an
''' action opens (answered as a user would), and the closing of the programs a test opened.
''' </summary>
Friend NotInheritable Class Pantallas

    Public Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>The values of a column of the grid's rows, as text.</summary>
    Public Shared Function Campo(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    ''' <summary>
    ''' Runs the action and hands each modal dialog it opens to <paramref name="respuesta"/>, once,
    ''' which may read it and gives the answer that closes it; DialogResult.None leaves it open
    ''' (the answer then works it, e.g. a click posted on one of its buttons).
    ''' </summary>
    Public Shared Sub Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of Form, DialogResult))
        Dim timer As New Timer With {.Interval = 100}
        Dim vistos As New HashSet(Of Form)
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible OrElse vistos.Contains(f) Then Continue For
                                       vistos.Add(f)
                                       Dim r As DialogResult = respuesta(f)
                                       If r = DialogResult.None Then Continue For
                                       f.DialogResult = r
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            accion()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the action and answers each modal dialog it opens with what <paramref name="respuesta"/>
    ''' gives for its text (a message box's text, else the dialog's title); the texts, in order.
    ''' </summary>
    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of String, DialogResult)) As List(Of String)
        Dim textos As New List(Of String)
        Responder(accion, Function(f As Form)
                              Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                              Dim texto As String = If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
                              textos.Add(texto)
                              Return respuesta(texto)
                          End Function)
        Return textos
    End Function

    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As DialogResult) As List(Of String)
        Return Responder(accion, Function(texto As String) respuesta)
    End Function

    ''' <summary>A command of the form's toolbar and menus (its actions among them), by key or text.</summary>
    Public Shared Function Comando(ByVal form As Form, ByVal clave As String) As Janus.Windows.UI.CommandBars.UICommand
        Dim p As Reflection.PropertyInfo = form.GetType().GetProperty("UiCommandManager1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Dim manager As Janus.Windows.UI.CommandBars.UICommandManager = DirectCast(p.GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommandManager)
        Return Buscar(manager.Commands, clave)
    End Function

    Private Shared Function Buscar(ByVal comandos As Janus.Windows.UI.CommandBars.UICommandCollection, ByVal clave As String) As Janus.Windows.UI.CommandBars.UICommand
        For Each c As Janus.Windows.UI.CommandBars.UICommand In comandos
            If String.Equals(c.Key, clave, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Text, clave, StringComparison.OrdinalIgnoreCase) Then Return c
            Dim hijo As Janus.Windows.UI.CommandBars.UICommand = Buscar(c.Commands, clave)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Closes the programs open in the Shell. A record a failed step left unsaved is dropped: the
    ''' program asks whether to close (yes) and whether to save the changes (no).
    ''' </summary>
    Public Shared Sub Cerrar()
        Responder(Sub() ShellSession.CloseForms(),
                  Function(texto As String) If(texto IsNot Nothing AndAlso texto.Contains("guardar"), DialogResult.No, DialogResult.Yes))
    End Sub

End Class
