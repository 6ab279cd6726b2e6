''' <summary>
''' What the cheque and card dialogs of a sales invoice's due dates share when they save: a
''' parameter of their command, and the link of the collections (tbCobro) to what was saved.
''' </summary>
Friend Module InformacionCobro

    Public Sub AddParam(ByVal cmd As System.Data.Common.DbCommand, ByVal name As String, ByVal value As Object)
        Dim p As System.Data.Common.DbParameter = cmd.CreateParameter()
        p.ParameterName = name
        p.Value = value
        cmd.Parameters.Add(p)
    End Sub

    ''' <summary>Sets the collections' column (IDCheque or IDTarjeta) to the id saved.</summary>
    Public Sub VincularCobros(ByVal columna As String, ByVal id As Object, ByVal IDCobros() As Integer)
        For Each IDCobro As Integer In IDCobros
            Dim upd As System.Data.Common.DbCommand = AdminData.GetCommand()
            upd.CommandText = "UPDATE tbCobro SET " & columna & " = @id WHERE IDCobro = @cobro"
            AddParam(upd, "@id", id)
            AddParam(upd, "@cobro", IDCobro)
            AdminData.Execute(upd)
        Next
    End Sub

End Module
