Option Compare Text

''' <summary>
''' The check of a bank statement file (CSB 43) the reconciliation screens (023
''' MntoConciliacionBancaria, MntoLecturaMasivaCSB43) run on its account header record (type 11).
''' </summary>
Public Module CSB43Fichero

    ''' <summary>
    ''' True when the header record (11, bank entity in 3-6, branch in 7-10, account in 11-20, first
    ''' and last dates YYMMDD in 21-26 and 27-32) is of the own bank's account IDBancoPropio
    ''' (tbMaestroBancoPropio: IDBanco, Sucursal, NCuenta). Fecha takes the statement's last date.
    ''' </summary>
    Public Function ValidarFicheroIntroducido(ByVal IDBancoPropio As String, ByVal Linea As String, ByRef Fecha As Date) As Boolean
        If Linea Is Nothing OrElse Linea.Length < 32 OrElse Left(Linea, 2) <> "11" Then Return False
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbMaestroBancoPropio", New StringFilterItem("IDBancoPropio", IDBancoPropio))
        If dt.Rows.Count = 0 Then Return False
        Dim entidad As String = Mid(Linea, 3, 4), oficina As String = Mid(Linea, 7, 4), cuenta As String = Mid(Linea, 11, 10)
        Dim ncuenta As String = (dt.Rows(0)("NCuenta") & String.Empty).Replace(" ", "").Replace("-", "")
        If Length(dt.Rows(0)("IDBanco")) > 0 AndAlso (dt.Rows(0)("IDBanco") & String.Empty).PadLeft(4, "0"c) <> entidad Then Return False
        If Length(dt.Rows(0)("Sucursal")) > 0 AndAlso (dt.Rows(0)("Sucursal") & String.Empty).PadLeft(4, "0"c) <> oficina Then Return False
        If ncuenta.Length > 0 AndAlso Right(ncuenta, 10).PadLeft(10, "0"c) <> cuenta Then Return False
        Dim f As String = Mid(Linea, 27, 6)
        If Not IsNumeric(f) Then Return False
        Fecha = New Date(2000 + CInt(Left(f, 2)), CInt(Mid(f, 3, 2)), CInt(Right(f, 2)))
        Return True
    End Function

    ''' <summary>
    ''' The same check for a file not tied to an own bank beforehand (the mass reading of
    ''' statements, 023 MntoLecturaMasivaCSB43): the header's account must be the one of an own
    ''' bank (tbMaestroBancoPropio).
    ''' </summary>
    Public Function ValidarFicheroIntroducido(ByVal Linea As String, ByRef Fecha As Date) As Boolean
        If Linea Is Nothing OrElse Linea.Length < 32 OrElse Left(Linea, 2) <> "11" Then Return False
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("tbMaestroBancoPropio", New Filter)
        For Each r As DataRow In dt.Rows
            If ValidarFicheroIntroducido(r("IDBancoPropio") & String.Empty, Linea, Fecha) Then Return True
        Next
        Return False
    End Function

End Module
