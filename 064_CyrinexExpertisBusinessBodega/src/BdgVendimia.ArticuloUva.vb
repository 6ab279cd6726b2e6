Partial Public Class BdgVendimia

    ''' <summary>A harvest and a grape type, whose grape item is asked for.</summary>
    <Serializable()> Public Class StArticuloUva
        Public Vendimia As Integer
        Public TipoVariedad As BdgTipoVariedad
        Public Sub New(ByVal Vendimia As Object, ByVal TipoVariedad As BdgTipoVariedad)
            If IsNumeric(Vendimia) Then Me.Vendimia = CInt(Vendimia)
            Me.TipoVariedad = TipoVariedad
        End Sub
    End Class

    ''' <summary>The harvest's grape item of the type: red (IDArticuloT) or white (IDArticuloB); none while the harvest isn't there (a new intake's harvest not yet typed).</summary>
    <Task()> Public Shared Function ArticuloUva(ByVal data As StArticuloUva, ByVal services As ServiceProvider) As String
        Dim dt As DataTable = New BdgVendimia().SelOnPrimaryKey(data.Vendimia)
        If dt.Rows.Count = 0 Then Return String.Empty
        Dim strCampo As String = IIf(data.TipoVariedad = BdgTipoVariedad.Tinta, "IDArticuloT", "IDArticuloB")
        Return CStr(Nz(dt.Rows(0)(strCampo), String.Empty))
    End Function
End Class
