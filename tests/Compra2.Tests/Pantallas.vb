''' <summary>
''' The purchase screens' tests: a screen's messages answered and read instead of waited on (an error
''' the Shell reports while a test runs would otherwise stay open on the screen).
''' </summary>
Public NotInheritable Class Pantallas

    ''' <summary>Runs the action answering each modal dialog it opens with OK; the texts they showed.</summary>
    Public Shared Function Responder(ByVal accion As System.Action) As List(Of String)
        Return Responder(accion, Function(texto) System.Windows.Forms.DialogResult.OK, Nothing)
    End Function

    ''' <summary>
    ''' Runs the action answering each message box it opens as respuesta says for its text (Yes to a
    ''' question the test goes on with, No to one it does not) and letting the program's own dialogs be worked by dialogo (it closes them as the user would);
    ''' the texts the message boxes showed.
    ''' </summary>
    Public Shared Function Responder(ByVal accion As System.Action, ByVal respuesta As Func(Of String, System.Windows.Forms.DialogResult), ByVal dialogo As System.Action(Of System.Windows.Forms.Form)) As List(Of String)
        Dim textos As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible Then Continue For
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
            System.Windows.Forms.Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return textos
    End Function

    ''' <summary>Runs the action; a message it shows fails the test.</summary>
    Public Shared Sub SinMensajes(ByVal accion As System.Action)
        Dim textos As List(Of String) = Responder(accion)
        If textos.Count > 0 Then Assert.Fail(String.Join(" | ", textos))
    End Sub

    ''' <summary>The program of the menu item with this alias; a message its opening shows fails the test.</summary>
    Public Shared Function Abrir(ByVal [alias] As String) As System.Windows.Forms.Form
        Dim form As System.Windows.Forms.Form = Nothing
        SinMensajes(Sub() form = ShellSession.OpenProgram([alias]))
        Return form
    End Function

    ''' <summary>The values of a column of the grid, row by row.</summary>
    Public Shared Function Columna(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(clave).Value)).ToList()
    End Function

End Class
