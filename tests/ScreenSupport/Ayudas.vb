''' <summary>
''' What the screen tests share, in the shape the stock, treasury, fixed-asset and purchase tests use:
''' the controls of a form by name, the values of a grid's column, the modal dialogs an action opens
''' (answered as a user would), and the closing of the programs a test opened.
''' </summary>
Public NotInheritable Class Ayudas

    Public Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    ''' <summary>A Friend or private field of a form (its designer's controls and its state).</summary>
    Public Shared Function Campo(Of T)(ByVal form As Object, ByVal nombre As String) As T
        Dim f As Reflection.FieldInfo = Nothing
        Dim tipo As Type = form.GetType()
        Do While f Is Nothing AndAlso tipo IsNot Nothing
            f = tipo.GetField(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            tipo = tipo.BaseType
        Loop
        Return DirectCast(f.GetValue(form), T)
    End Function

    ''' <summary>The values of a column of the grid's rows, as text.</summary>
    Public Shared Function Columna(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(clave).Value)).ToList()
    End Function

    ''' <summary>
    ''' Runs the action and answers each modal dialog it opens with what <paramref name="respuesta"/>
    ''' gives for its text (a message box's text, else the dialog's title), or lets the program's own
    ''' dialogs be worked by <paramref name="dialogo"/> (it closes them as the user would); the texts, in order.
    ''' </summary>
    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of String, DialogResult), Optional ByVal dialogo As System.Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' The progress window (FrmProgresoProceso) closes itself when its work ends; slow work shows it.
                                       If Not f.Modal OrElse Not f.Visible OrElse f.GetType().Name = "FrmProgresoProceso" Then Continue For
                                       Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If campo Is Nothing AndAlso dialogo IsNot Nothing Then
                                           dialogo(f)
                                           Continue For
                                       End If
                                       Dim texto As String = If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
                                       textos.Add(texto)
                                       f.DialogResult = respuesta(texto)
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
        Return Responder(accion, Function(texto As String) respuesta)
    End Function

    ''' <summary>
    ''' The program of the menu with this alias, opened as its menu item opens it; a message its
    ''' opening shows (an error the Shell reports) fails the test.
    ''' </summary>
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

    ''' <summary>Sets the value of an edit control of the screen (combo, number or date box).</summary>
    Public Shared Sub Valor(ByVal form As Form, ByVal nombre As String, ByVal v As Object)
        CallByName(form.Controls.Find(nombre, True)(0), "Value", CallType.Let, v)
        Application.DoEvents()
    End Sub

    ''' <summary>The index of the grid's row whose column holds this value.</summary>
    Public Shared Function Fila(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String, ByVal valor As String) As Integer
        Dim i As Integer = Columna(grid, clave).IndexOf(valor)
        Assert.GreaterOrEqual(i, 0, valor & " en " & clave & ": " & String.Join(",", Columna(grid, clave)))
        Return i
    End Function

    ''' <summary>Ticks the row of a query whose column has this value, with the count typed on it.</summary>
    Public Shared Sub Marcar(ByVal form As CIMnto, ByVal clave As String, ByVal valor As String, Optional ByVal cantidad As Object = Nothing)
        Dim i As Integer = Fila(form.Grid, clave, valor)
        If cantidad IsNot Nothing Then form.Grid.GetRow(i).Cells("CantidadMarca1").Value = cantidad
        form.CheckRecord(i)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Types a value into a cell of a row as a user would (the cell made current, its editor opened
    ''' and its text replaced), and leaves the cell so the value is taken.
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

    ''' <summary>Runs a form action by its name, answering its dialogs (the program's own ones worked by <paramref name="dialogo"/>, as Responder does); the texts they showed.</summary>
    Public Shared Function Accion(ByVal form As FormBase, ByVal nombre As String, ByVal respuesta As Func(Of String, DialogResult), Optional ByVal dialogo As System.Action(Of Form) = Nothing) As List(Of String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        Return Responder(Sub() a.ActionSub.Invoke(), respuesta, dialogo)
    End Function

    ''' <summary>
    ''' The data of the report last shown in the Shell's report viewer (what the engine bound to the
    ''' report stand-in's document's tables): its first table.
    ''' </summary>
    Public Shared Function Informe() As DataTable
        Return DirectCast(Documento().Database.Tables(0).DataSource, DataSet).Tables(0)
    End Function

    ''' <summary>The document of the report last shown in the Shell's report viewer.</summary>
    Public Shared Function Documento() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The viewer is a Friend class of the engine: it is found by its type name and read by its fields.
        Dim visor As Form = ShellSession.Shell.MdiChildren.LastOrDefault(Function(f) f.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer")
        Assert.IsNotNull(visor, "no report viewer open")
        Return DirectCast(CallByName(Campo(Of Object)(visor, "mReportManager"), "ReportSource", CallType.Get), CrystalDecisions.CrystalReports.Engine.ReportDocument)
    End Function

    ''' <summary>
    ''' Prints the report of this alias from the screen's print command, as a user picks it there,
    ''' answering the dialogs it opens (OK unless <paramref name="respuesta"/> says otherwise); the texts they showed.
    ''' </summary>
    Public Shared Function Imprimir(ByVal form As Form, ByVal [alias] As String, Optional ByVal respuesta As Func(Of String, DialogResult) = Nothing) As List(Of String)
        Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().FirstOrDefault(Function(c) TypeOf c.Tag Is ReportInfo AndAlso String.Equals(DirectCast(c.Tag, ReportInfo).Alias, [alias], StringComparison.OrdinalIgnoreCase))
        Assert.IsNotNull(cmd, [alias] & " is not listed by the print command")
        Return Responder(Sub() cmd.PerformClick(), If(respuesta, Function(texto As String) DialogResult.OK))
    End Function

    ''' <summary>
    ''' Opens the statistics screen (with its first report type chosen where a combo is named), runs its
    ''' query and prints the report from its print command, choosing the first two groupings where the
    ''' grouping dialog (frmSelAgrupacion of 142 and 215) asks; the report document the viewer got.
    ''' </summary>
    Public Shared Function ImprimirEstadistica(ByVal programa As String, ByVal [alias] As String, Optional ByVal tipo As String = Nothing, Optional ByVal antes As Action(Of Form) = Nothing, Optional ByVal despues As Action(Of CIMnto) = Nothing) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim form As Form = Nothing
        Responder(Sub() form = ShellSession.OpenProgram(programa), DialogResult.OK)
        If tipo IsNot Nothing Then CallByName(Control(Of System.Windows.Forms.Control)(form, tipo), "SelectedIndex", CallType.Let, 0)
        If antes IsNot Nothing Then antes(form)
        SinMensajes(Sub() DirectCast(form, CIMnto).Execute())
        If despues IsNot Nothing Then despues(DirectCast(form, CIMnto))
        Dim textos As List(Of String) = Responder(Sub() Imprimir(form, [alias]), Function(t As String) DialogResult.OK,
            Sub(f As Form)
                If f.GetType().Name <> "frmSelAgrupacion" Then
                    f.DialogResult = DialogResult.OK
                    f.Close()
                    Return
                End If
                CallByName(Control(Of System.Windows.Forms.Control)(f, "cboAgrupacion1"), "SelectedIndex", CallType.Let, 0)
                CallByName(Control(Of System.Windows.Forms.Control)(f, "cboAgrupacion2"), "SelectedIndex", CallType.Let, 1)
                CallByName(Control(Of System.Windows.Forms.Control)(f, "cmdAceptar"), "PerformClick", CallType.Method)
            End Sub)
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Return Documento()
    End Function

    ''' <summary>The text of the report document's formula.</summary>
    Public Shared Function Formula(ByVal documento As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal nombre As String) As String
        Return documento.DataDefinition.FormulaFields(nombre).Text
    End Function

    ''' <summary>Closes the programs open in the Shell, dropping what a failed step left unsaved.</summary>
    Public Shared Sub Cerrar()
        Responder(Sub() ShellSession.CloseForms(),
                  Function(texto As String) If(texto IsNot Nothing AndAlso texto.Contains("guardar"), DialogResult.No, DialogResult.Yes))
    End Sub

End Class
