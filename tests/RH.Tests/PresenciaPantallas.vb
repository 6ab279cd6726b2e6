''' <summary>
''' What the tests of the attendance (021) and holidays (166) screens share: a control of a form by
''' name, the values of a grid's column, the modal dialogs an action opens (answered as a user would),
''' the clock records of an operator and the closing of the programs a test opened.
''' </summary>
Friend Module PresenciaPantallas

    Public Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>The values of a column of the grid's rows, as text.</summary>
    Public Function Campo(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select Convert.ToString(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    ''' <summary>
    ''' Runs the action and hands each modal dialog it opens to <paramref name="respuesta"/>, once; the
    ''' answer closes it, DialogResult.None leaves it to what the answer did (a click on its buttons).
    ''' </summary>
    Public Sub Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of Form, DialogResult))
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

    ''' <summary>The text of a message box (or the title of another dialog).</summary>
    Public Function Texto(ByVal f As Form) As String
        Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
    End Function

    ''' <summary>A command of the form's toolbar and menus (its actions among them), by key or text.</summary>
    Public Function Comando(ByVal form As Form, ByVal clave As String) As Janus.Windows.UI.CommandBars.UICommand
        Dim p As Reflection.PropertyInfo = form.GetType().GetProperty("UiCommandManager1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Dim manager As Janus.Windows.UI.CommandBars.UICommandManager = DirectCast(p.GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommandManager)
        Return Buscar(manager.Commands, clave)
    End Function

    Private Function Buscar(ByVal comandos As Janus.Windows.UI.CommandBars.UICommandCollection, ByVal clave As String) As Janus.Windows.UI.CommandBars.UICommand
        For Each c As Janus.Windows.UI.CommandBars.UICommand In comandos
            If String.Equals(c.Key, clave, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Text, clave, StringComparison.OrdinalIgnoreCase) Then Return c
            Dim hijo As Janus.Windows.UI.CommandBars.UICommand = Buscar(c.Commands, clave)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function

    ''' <summary>The clock records of an operator on a day, in time order.</summary>
    Public Function Fichajes(ByVal op As String, ByVal dia As Date) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDOperario", op))
        f.Add(New DateFilterItem("Fecha", dia.Date))
        Return New Presencia().Filter(f, "Hora, IDControlPresencia")
    End Function

    Public Sub BorrarFichajes(ByVal op As String, ByVal dia As Date)
        Dim dt As DataTable = Fichajes(op, dia)
        For Each r As DataRow In dt.Rows
            r.Delete()
        Next
        Call New Presencia().Update(dt)
    End Sub

    ''' <summary>
    ''' Closes the programs open in the Shell; a record a failed step left unsaved is dropped (close:
    ''' yes, save the changes: no).
    ''' </summary>
    Public Sub Cerrar()
        Responder(Sub() ShellSession.CloseForms(),
                  Function(f As Form) If(Texto(f) IsNot Nothing AndAlso Texto(f).Contains("guardar"), DialogResult.No, DialogResult.Yes))
    End Sub

End Module
