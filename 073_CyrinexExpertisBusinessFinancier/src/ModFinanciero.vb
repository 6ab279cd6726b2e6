' Shared constants for the financial module: debit and credit markers, brace delimiters,
' first-digit prefixes for account groups, length limits for ledger levels and auxiliary accounts,
' bank account length, and reconciliation concept codes.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Consts
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.Consts.Parametros
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.Primitivas
Imports Cyrinex.Expertis.Engine
Public Module ModFinanciero

    'Numero maximo de dígitos para el presupuesto
    Public Const cnDIGITOS_MAX_PRESUP As Integer = 6

    'Números decimales para el porcentaje de recargo
    Public Const cnDECIMALES_PORCENTAJE As Integer = 2
    ''' <summary>
    ''' Same value as cnDESC_APUNTE_LEN, so both describe a 100-character entry description limit.
    ''' </summary>
    Public Const cnLONGITUD_DESC_APUNTE_MAX As Integer = 100

    'Se define con 'D' el debe
    'Se define con 'H' el haber
    Public Const cnDEBE As String = "D"
    ''' <summary>
    ''' Debit and credit sides are stored as one-character text codes rather than as numbers.
    ''' </summary>
    Public Const cnHABER As String = "H"

    Public Const cnDESC_APUNTE_LEN As Integer = 100

    Public Const cnLLAVE_ABRIR As String = "{"
    Public Const cnLLAVE_CERRAR As String = "}"

    ''' <summary>
    ''' One-character values whose length matches cnLONGITUD_MAYOR_1. For example, a code starting
    ''' with "7" falls in the income group.
    ''' </summary>
    Public Const cnMAYOR1_CUENTAS_GASTOS As String = "6"
    Public Const cnMAYOR1_CUENTAS_INGRESOS As String = "7"
    Public Const cnMAYOR1_CUENTAS_GASTOS_PATRIMONIO As String = "8"
    Public Const cnMAYOR1_CUENTAS_INGRESOS_PATRIMONIO As String = "9"

    ''' <summary>
    ''' Ledger levels run from 1 to 6 characters, the same range that cnMAYOR_INICIAL and
    ''' cnMAYOR_FINAL bound.
    ''' </summary>
    Public Const cnLONGITUD_MAYOR_1 As Integer = 1
    Public Const cnLONGITUD_MAYOR_2 As Integer = 2
    Public Const cnLONGITUD_MAYOR_3 As Integer = 3
    Public Const cnLONGITUD_MAYOR_4 As Integer = 4
    Public Const cnLONGITUD_MAYOR_5 As Integer = 5
    Public Const cnLONGITUD_MAYOR_6 As Integer = 6
    ''' <summary>
    ''' Auxiliary accounts take 7 to 10 characters, always longer than the deepest ledger level of
    ''' 6.
    ''' </summary>
    Public Const cnLONGITUD_MIN_CUENTA_AUXILIAR As Integer = 7
    Public Const cnLONGITUD_MAX_CUENTA_AUXILIAR As Integer = 10
    Public Const cnMAYOR_INICIAL As Integer = 1
    Public Const cnMAYOR_FINAL As Integer = 6
    Public Const cnLENGTH_NIVELES_ANALITICA As Integer = 3

    ''' <summary>
    ''' Fixed length of 20 characters for a bank account number.
    ''' </summary>
    Public Const cnLONGITUD_CUENTA_BANCARIA As Integer = 20

    ''' <summary>
    ''' Kept as two-digit strings with a leading zero, so "03" and "3" are different values.
    ''' </summary>
    Public Const cnCONCIL_CONCEPTO_COMUN_REMESA As String = "03"
    Public Const cnCONCIL_CONCEPTO_COMUN_REMESA_EFECTOS As String = "06"
    Public Const cnCONCIL_DEVOLUCIONES As String = "14"

End Module
