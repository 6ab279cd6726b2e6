''' <summary>
''' What the tests of the screens of 162, 135, 102, 163, 061, 052, 131 and 016 share: the controls
''' of a form by name, the commands of its menus, and the modal dialogs (message boxes and the
''' program's dialogs) an action opens, answered as a user would.
''' </summary>
Friend NotInheritable Class Dialogos

    Private Shared mTimer As Timer
    Private Shared mTextos As List(Of String)
    Private Shared mRespuesta As DialogResult
    Private Shared mAntes As Action(Of Form)

    Public Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Text typed in a box of the form, taken into the record as leaving the box takes it.</summary>
    Public Shared Sub Escribir(ByVal form As Form, ByVal nombre As String, ByVal texto As String)
        Dim c As System.Windows.Forms.Control = Control(Of System.Windows.Forms.Control)(form, nombre)
        c.Text = texto
        For Each b As Binding In c.DataBindings
            b.WriteValue()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The grid's own table (the DataGridView the Janus stand-in shows it in).</summary>
    Private Shared Function Tabla(ByVal grid As Janus.Windows.GridEX.GridEX) As DataGridView
        Return DirectCast(GetType(Janus.Windows.GridEX.GridEX).GetField("dgv", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(grid), DataGridView)
    End Function

    ''' <summary>Whether a cell of the current row can be edited: the user starts editing it (and leaves it as it was).</summary>
    Public Shared Function SePuedeEditar(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal columna As String) As Boolean
        grid.CurrentColumn = grid.RootTable.Columns(columna)
        Dim dgv As DataGridView = Tabla(grid)
        dgv.BeginEdit(True)
        Dim editable As Boolean = dgv.IsCurrentCellInEditMode
        If editable Then dgv.CancelEdit() : dgv.EndEdit()
        Application.DoEvents()
        Return editable
    End Function

    ''' <summary>Text typed in a cell of the current row, as the user types it and leaves the cell.</summary>
    Public Shared Sub Teclear(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal columna As String, ByVal texto As String)
        grid.CurrentColumn = grid.RootTable.Columns(columna)
        Dim dgv As DataGridView = Tabla(grid)
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = texto
        dgv.NotifyCurrentCellDirty(True)
        dgv.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>A click on a control (a tab's header, a label), as the mouse gives it.</summary>
    Public Shared Sub Clic(ByVal control As System.Windows.Forms.Control)
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>A command of the form's command manager (its toolbar and menus: actions, buttons), by key or text.</summary>
    Public Shared Function Comando(ByVal form As Form, ByVal key As String) As Janus.Windows.UI.CommandBars.UICommand
        Dim p As Reflection.PropertyInfo = form.GetType().GetProperty("UiCommandManager1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Dim manager As Janus.Windows.UI.CommandBars.UICommandManager = DirectCast(p.GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommandManager)
        Return Buscar(manager.Commands, key)
    End Function

    Private Shared Function Buscar(ByVal commands As Janus.Windows.UI.CommandBars.UICommandCollection, ByVal key As String) As Janus.Windows.UI.CommandBars.UICommand
        For Each c As Janus.Windows.UI.CommandBars.UICommand In commands
            If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Text, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Dim hijo As Janus.Windows.UI.CommandBars.UICommand = Buscar(c.Commands, key)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Watches the screens while a fixture runs: a modal dialog that no test expects (an error
    ''' the Shell shows, a question) is closed and its text written out, so that no test waits
    ''' on it.
    ''' </summary>
    Public Shared Sub Vigilar()
        If mTimer IsNot Nothing Then Exit Sub
        mTimer = New Timer With {.Interval = 100}
        AddHandler mTimer.Tick, AddressOf Tick
        If Environment.GetEnvironmentVariable("DIALOGOS_PILA") IsNot Nothing Then AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine("Excepción: " & e.Exception.ToString())
        mTimer.Start()
    End Sub

    Public Shared Sub DejarDeVigilar()
        If mTimer Is Nothing Then Exit Sub
        mTimer.Dispose()
        mTimer = Nothing
    End Sub

    Private Shared Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim texto As String = If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
            If mTextos Is Nothing Then
                Console.WriteLine("Diálogo no esperado: " & texto)
                If Environment.GetEnvironmentVariable("DIALOGOS_PILA") IsNot Nothing Then Console.WriteLine(Environment.StackTrace)
                f.DialogResult = DialogResult.Cancel
            Else
                mTextos.Add(texto)
                If mAntes IsNot Nothing Then mAntes(f)
                f.DialogResult = mRespuesta
            End If
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs the action and answers every modal dialog it opens: each is first handed to
    ''' <paramref name="antes"/> (if given), then closed with <paramref name="respuesta"/>. The
    ''' texts of the message boxes (or the titles of the other dialogs), in order.
    ''' </summary>
    Public Shared Function Responder(ByVal accion As System.Action, Optional ByVal respuesta As DialogResult = DialogResult.OK,
                                     Optional ByVal antes As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim vigilando As Boolean = mTimer IsNot Nothing
        Vigilar()
        mTextos = textos : mRespuesta = respuesta : mAntes = antes
        Try
            accion()
            Application.DoEvents()
        Finally
            mTextos = Nothing : mAntes = Nothing
            If Not vigilando Then DejarDeVigilar()
        End Try
        Return textos
    End Function

End Class
