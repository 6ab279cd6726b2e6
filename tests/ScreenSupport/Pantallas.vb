''' <summary>
''' What the screen tests share: the controls and fields of a form by name, the values of a grid's
''' column, the modal dialogs an action opens (answered as a user would), the form's commands and
''' actions, a value typed into a box and left, and the closing of the programs a test opened.
''' </summary>
Public NotInheritable Class Pantallas

    Public Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>A Friend or private field of a form (its designer's controls and commands).</summary>
    Public Shared Function Campo(Of T)(ByVal form As Object, ByVal nombre As String) As T
        Dim f As Reflection.FieldInfo = Nothing
        Dim tipo As Type = form.GetType()
        Do While f Is Nothing AndAlso tipo IsNot Nothing
            f = tipo.GetField(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If f Is Nothing Then f = tipo.GetField("_" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            tipo = tipo.BaseType
        Loop
        Return DirectCast(f.GetValue(form), T)
    End Function

    ''' <summary>The values of a column of the grid's rows, as text.</summary>
    Public Shared Function Columna(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(clave).Value & String.Empty)).ToList()
    End Function

    ''' <summary>The table the grid shows (its DataSource, or the table of its DataView).</summary>
    Public Shared Function Datos(ByVal grid As Janus.Windows.GridEX.GridEX) As DataTable
        Return If(TypeOf grid.DataSource Is DataView, DirectCast(grid.DataSource, DataView).Table, DirectCast(grid.DataSource, DataTable))
    End Function

    ''' <summary>The index of the grid's row whose column holds this value.</summary>
    Public Shared Function Fila(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String, ByVal valor As String) As Integer
        Dim i As Integer = Columna(grid, clave).IndexOf(valor)
        Assert.GreaterOrEqual(i, 0, valor & " en " & clave & ": " & String.Join(",", Columna(grid, clave)))
        Return i
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal dialog it opens with what <paramref name="respuesta"/>
    ''' does with it (the dialog and its text: a message box's text, else its title); the texts, in order.
    ''' </summary>
    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim textos As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' The progress window (FrmProgresoProceso) closes itself when its work ends; slow work shows it.
                                       If Not f.Modal OrElse Not f.Visible OrElse f.GetType().Name = "FrmProgresoProceso" Then Continue For
                                       Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Dim texto As String = If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
                                       textos.Add(texto)
                                       f.DialogResult = respuesta(f, texto)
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
        Return textos
    End Function

    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As DialogResult) As List(Of String)
        Return Responder(accion, Function(f As Form, texto As String) respuesta)
    End Function

    ''' <summary>Runs the action answering each modal dialog it opens with OK; the texts they showed.</summary>
    Public Shared Function Responder(ByVal accion As System.Action) As List(Of String)
        Return Responder(accion, DialogResult.OK)
    End Function

    ''' <summary>The program of the menu with this alias, opened as its menu item opens it; a message its opening shows fails the test.</summary>
    Public Shared Function Abrir(ByVal [alias] As String) As Form
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Responder(Sub() form = ShellSession.OpenProgram([alias]), DialogResult.OK)
        If textos.Count > 0 Then Assert.Fail("Al abrir " & [alias] & ": " & String.Join(" | ", textos))
        Return form
    End Function

    ''' <summary>Runs the action; a message it shows fails the test.</summary>
    Public Shared Sub SinMensajes(ByVal accion As System.Action)
        Dim textos As List(Of String) = Responder(accion, DialogResult.OK)
        If textos.Count > 0 Then Assert.Fail(String.Join(" | ", textos))
    End Sub

    ''' <summary>Clicks a command of the form's toolbar (Ok, Cancel, Requery...) as a user would.</summary>
    Public Shared Sub Comando(ByVal form As Form, ByVal nombre As String)
        Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, nombre).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Runs a form action by its name, answering its dialogs; the texts they showed.</summary>
    Public Shared Function Accion(ByVal form As FormBase, ByVal nombre As String, ByVal respuesta As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        Return Responder(Sub() a.ActionSub.Invoke(), respuesta)
    End Function

    ''' <summary>A grid's action by its name, as its context menu lists it.</summary>
    Public Shared Function AccionDeRejilla(ByVal grid As Grid, ByVal nombre As String) As ActionProcedure
        Return grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre).ActionSub
    End Function

    ''' <summary>The one screen of this program open in the Shell.</summary>
    Public Shared Function Abierto(Of T As FormBase)(ByVal [alias] As String) As T
        Return ShellSession.Shell.MdiChildren.OfType(Of T)().Single(Function(f) f.ProgramInfo IsNot Nothing AndAlso f.ProgramInfo.Alias = [alias])
    End Function

    ''' <summary>Ticks the row of a query whose column has this value.</summary>
    Public Shared Sub Marcar(ByVal form As CIMnto, ByVal clave As String, ByVal valor As String)
        form.CheckRecord(Fila(form.Grid, clave, valor))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Types a value into a cell of a row as a user would (row -1: the new-record row; the cell made
    ''' current, its editor opened and its text replaced), and leaves the cell so the value is taken.
    ''' </summary>
    Public Shared Sub Escribir(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal fila As Integer, ByVal clave As String, ByVal texto As String)
        grid.Row = fila
        grid.CurrentColumn = grid.RootTable.Columns(clave)
        grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        Application.DoEvents()
        Assert.IsNotNull(grid.EditTextBox, "the editor of " & clave & " did not open")
        grid.EditTextBox.Text = texto
        grid.UpdateData()
        Application.DoEvents()
    End Sub

    ''' <summary>Closes the programs open in the Shell, dropping what a failed step left unsaved.</summary>
    Public Shared Sub Cerrar()
        Responder(Sub() ShellSession.CloseForms(),
                  Function(f As Form, texto As String) If(texto IsNot Nothing AndAlso texto.Contains("guardar"), DialogResult.No, DialogResult.Yes))
    End Sub

    ''' <summary>Leaves a box as a user does after typing in it: its Validating and Validated run.</summary>
    Public Shared Sub Salir(ByVal control As System.Windows.Forms.Control)
        Dim t As Type = GetType(System.Windows.Forms.Control)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim e As New System.ComponentModel.CancelEventArgs
        t.GetMethod("OnValidating", flags).Invoke(control, New Object() {e})
        If Not e.Cancel Then t.GetMethod("OnValidated", flags).Invoke(control, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

End Class
