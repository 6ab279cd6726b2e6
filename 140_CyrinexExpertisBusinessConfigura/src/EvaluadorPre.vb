' Abstract base for runtime-compiled evaluators. A subclass overrides EvaluacionFormulas to fill
' the four hashtables. Evaluacion then turns their entries into rows of the result's
' DatosEvaluacion table, writes the computed values back into matching rows of the request's
' tables, and copies those tables into the result. EvaluacionRequest must be set before
' Evaluacion; if it is Nothing, the access fails and the caught exception marks the result as not
' correct. Validacion runs ValidacionFormula and reports only success or failure.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.BusinessEnum


Public MustInherit Class EvaluadorPre

#Region " Declaraciones privadas "
    ''' <summary>
    ''' Values keyed by formula ID. Evaluacion clears it on every call, so only values written by
    ''' the current EvaluacionFormulas run reach the result.
    ''' </summary>
    Private mhtEvaluacion As New Hashtable
    ''' <summary>
    ''' Caracteristicas, Condiciones and Acciones are filled by derived code and are never cleared
    ''' here, so entries persist across repeated Evaluacion calls on the same instance.
    ''' </summary>
    Protected Caracteristicas As New Hashtable
    Protected Condiciones As New Hashtable
    Protected Acciones As New Hashtable
    Protected mEvaluacionRequest As EvaluacionInfoRequest
    Protected mEvaluacionResult As EvaluacionInfoResult
#End Region

#Region " Procedimientos a redefinir "

    ''' <summary>
    ''' Hook where derived code computes values into the hashtables; the empty base leaves them
    ''' unchanged.
    ''' </summary>
    Protected Overridable Sub EvaluacionFormulas()
    End Sub

    ''' <summary>
    ''' Hook used by Validacion; any exception thrown here makes Validacion return False.
    ''' </summary>
    Protected Overridable Sub ValidacionFormula()
    End Sub
#End Region

#Region " Propiedades "

    Protected Property DataEvaluacion() As Hashtable
        Get
            Return mhtEvaluacion
        End Get
        Set(ByVal value As Hashtable)
            mhtEvaluacion = value
        End Set
    End Property

    Public Property EvaluacionRequest() As EvaluacionInfoRequest
        Get
            Return mEvaluacionRequest
        End Get
        Set(ByVal Value As EvaluacionInfoRequest)
            mEvaluacionRequest = Value
        End Set
    End Property


    Public Property EvaluacionResult() As EvaluacionInfoResult
        Get
            Return mEvaluacionResult
        End Get
        Set(ByVal Value As EvaluacionInfoResult)
            mEvaluacionResult = Value
        End Set
    End Property
#End Region

#Region " Métodos "

    ''' <summary>
    ''' The exception is swallowed, so callers learn only True or False, not the cause.
    ''' </summary>
    Public Function Validacion() As Boolean
        Dim bolOK As Boolean = True

        Try
            ValidacionFormula()
        Catch ex As Exception
            bolOK = False
        End Try

        Return bolOK

    End Function

    Public Function Evaluacion() As Boolean
        Dim bolOk As Boolean = True

        ' Created before the Try so the Catch block always has a result object to mark as failed.
        If mEvaluacionResult Is Nothing Then mEvaluacionResult = New EvaluacionInfoResult

        Try
            Dim intOrden As Integer
            Dim strIDFormula As String

            DataEvaluacion.Clear()

            EvaluacionFormulas()

            ' Rows from a previous call are removed so repeated evaluations do not accumulate.
            mEvaluacionResult.DatosEvaluacion.Rows.Clear()

            ' These rows all get Orden 0 and no Tipo, because intOrden starts at 0 and is only
            ' incremented in the later loops. Entries for which Length returns 0 are skipped.
            ' Hashtable key order is unspecified.
            For Each strIDFormula In DataEvaluacion.Keys
                If Length(DataEvaluacion(strIDFormula)) > 0 Then
                    Dim drDato As DataRow = mEvaluacionResult.DatosEvaluacion.NewRow
                    drDato("Orden") = intOrden
                    drDato("IDCaracteristica") = strIDFormula
                    drDato("Valor") = DataEvaluacion(strIDFormula)
                    mEvaluacionResult.DatosEvaluacion.Rows.Add(drDato)
                End If
            Next

            For Each strIDFormula In Caracteristicas.Keys
                ' Orden advances even for skipped keys and keeps counting across the three loops.
                ' For example, with two characteristics, the first empty, then one condition, the
                ' rows get Orden 2 and 3.
                intOrden += 1
                If Length(Caracteristicas(strIDFormula)) > 0 Then
                    Dim drDato As DataRow = mEvaluacionResult.DatosEvaluacion.NewRow
                    drDato("Orden") = intOrden
                    drDato("IDCaracteristica") = strIDFormula
                    drDato("Valor") = Caracteristicas(strIDFormula)
                    drDato("Tipo") = enumTipoEvaluacion.teCaracteristica
                    mEvaluacionResult.DatosEvaluacion.Rows.Add(drDato)

                    ' Writes the value back into every request characteristic row whose IDFormula
                    ' equals the key. The request table is modified in place.
                    Dim oView As New DataView(mEvaluacionRequest.Caracteristicas, "IDFormula=" & Quoted(strIDFormula), "IDFormula", DataViewRowState.CurrentRows)
                    If oView.Count > 0 Then
                        For Each oRow As DataRowView In oView
                            oRow.Row("Valor") = Caracteristicas(strIDFormula)
                        Next
                    End If

                End If

            Next

            For Each strIDFormula In Condiciones.Keys
                intOrden += 1
                If Length(Condiciones(strIDFormula)) > 0 Then

                    Dim drDato As DataRow = mEvaluacionResult.DatosEvaluacion.NewRow
                    drDato("Orden") = intOrden
                    ' Condition rows store the key in IDFormula, whereas the other loops use
                    ' IDCaracteristica.
                    drDato("IDFormula") = strIDFormula
                    drDato("Valor") = Condiciones(strIDFormula)
                    drDato("Tipo") = enumTipoEvaluacion.teCondicion
                    mEvaluacionResult.DatosEvaluacion.Rows.Add(drDato)

                    ' Condition rows in the request are matched on their IDCaracteristica column.
                    Dim oView As New DataView(mEvaluacionRequest.Condiciones, "IDCaracteristica=" & Quoted(strIDFormula), "IDCaracteristica", DataViewRowState.CurrentRows)
                    If oView.Count > 0 Then
                        For Each oRow As DataRowView In oView
                            oRow.Row("Valor") = Condiciones(strIDFormula)
                        Next
                    End If

                End If
            Next

            For Each strIDFormula In Acciones.Keys
                intOrden += 1
                If Length(Acciones(strIDFormula)) > 0 Then
                    Dim drDato As DataRow = mEvaluacionResult.DatosEvaluacion.NewRow
                    drDato("Orden") = intOrden
                    drDato("IDCaracteristica") = strIDFormula
                    drDato("Valor") = Acciones(strIDFormula)
                    drDato("Tipo") = enumTipoEvaluacion.teAccion
                    mEvaluacionResult.DatosEvaluacion.Rows.Add(drDato)

                    ' Action rows are matched on Valor, and that same Valor column is then
                    ' overwritten with the computed value.
                    Dim oView As New DataView(mEvaluacionRequest.Acciones, "Valor=" & Quoted(strIDFormula), "Valor", DataViewRowState.CurrentRows)
                    If oView.Count > 0 Then
                        For Each oRow As DataRowView In oView
                            oRow.Row("Valor") = Acciones(strIDFormula)
                        Next
                    End If

                End If
            Next

            ' Copies are taken after the write-back, so the result carries the updated values; a
            ' Nothing table is left unset in the result.
            If Not mEvaluacionRequest.Caracteristicas Is Nothing Then
                mEvaluacionResult.Caracteristicas = mEvaluacionRequest.Caracteristicas.Copy
            End If
            If Not mEvaluacionRequest.Condiciones Is Nothing Then
                mEvaluacionResult.Condiciones = mEvaluacionRequest.Condiciones.Copy
            End If
            If Not mEvaluacionRequest.Acciones Is Nothing Then
                mEvaluacionResult.Acciones = mEvaluacionRequest.Acciones.Copy
            End If

            mEvaluacionResult.Correcto = True
            If Not mEvaluacionRequest Is Nothing AndAlso Length(mEvaluacionRequest.IDFormulaValidar) > 0 Then
                ' Looked up with the uppercased ID, so keys are expected in upper case; a missing
                ' key yields Nothing from the Hashtable.
                mEvaluacionResult.Resultado = DataEvaluacion(UCase(mEvaluacionRequest.IDFormulaValidar))
            End If

        Catch ex As Exception
            bolOk = False
            mEvaluacionResult.Correcto = False
            ' The message includes the stack trace; the method returns False, and callers must
            ' check Correcto.
            mEvaluacionResult.MensajeError = "Error evaluando." & vbNewLine & ex.Message & vbNewLine & ex.StackTrace
        End Try

        Return bolOk

    End Function

#End Region

#Region " Métodos "

    ''' <summary>
    ''' Helper for formula code that delegates to a new CfgTablaCabecera on each call.
    ''' </summary>
    Protected Function Tabla(ByVal IDTabla As String, ByVal IDCaracteristica As String, ByVal oValorDimension1 As Object, ByVal oValorDimension2 As Object, ByVal Operador1 As String, ByVal Operador2 As String) As String
        Dim oTabla As New CfgTablaCabecera
        Return oTabla.Tabla(IDTabla, IDCaracteristica, oValorDimension1, oValorDimension2, Operador1, Operador2)
    End Function

#End Region

End Class
