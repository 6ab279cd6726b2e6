Imports Cyrinex.Expertis.Business.Ficheros

Partial Class CIMntoGenerarCartas347

    ''' <summary>
    ''' The customers and suppliers the letters go to, when the screen was not given them: those
    ''' declared in the model and year chosen (072 General.GenerarCartas347).
    ''' </summary>
    Protected Overridable Sub GetData()
        If MDtClientes IsNot Nothing OrElse MDtProveedores IsNot Nothing Then Exit Sub
        If Length(Me.AdvIDTipoFichero.Value) = 0 OrElse Nz(Me.cboAnioDeclaracion.Value, 0) = 0 Then Exit Sub
        Dim d As New FicherosModeloDetalle.EstFinalDataFile
        d.IDTipoFichero = CStr(Me.AdvIDTipoFichero.Value)
        d.Año = CInt(Me.cboAnioDeclaracion.Value)
        d.AñoDeclaracionIVA = d.Año
        d.PeriodoDeclaracion = enumFichPeriodoDeclaracion.IVAAnual
        Dim cartas As Business.Ficheros.General.DataGenerarCartas = ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, Business.Ficheros.General.DataGenerarCartas)(AddressOf Business.Ficheros.General.GenerarCartas347, d)
        If cartas IsNot Nothing Then
            MDtClientes = cartas.dtClientes
            MDtProveedores = cartas.dtProveedores
        End If
    End Sub

End Class
