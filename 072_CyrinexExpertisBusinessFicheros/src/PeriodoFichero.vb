''' <summary>
''' The period code that official files and their reports write for the period declared: the
''' month as "01".."12" when one is given, else the quarter as "1T".."4T" (the year's summary of
''' the four quarters as "4T"), else the whole year as "0A".
''' </summary>
Public Module PeriodoFichero

    <Task()> Public Function EstablecerPeriodoFichero(ByVal data As FicherosModeloDetalle.EstFinalDataFile, Optional ByVal services As ServiceProvider = Nothing) As String
        If data Is Nothing Then Return String.Empty
        If data.Mes.HasValue AndAlso data.Mes.Value > 0 Then
            Return Format(data.Mes.Value, "00")
        ElseIf data.Trimestre.HasValue Then
            Select Case data.Trimestre.Value
                Case EnumTrimestreDeclaracion.Trimestre1_4T
                    Return "4T"
                Case Else
                    Return CInt(data.Trimestre.Value) & "T"
            End Select
        End If
        Return "0A"
    End Function

    ''' <summary>
    ''' Model 340's period field: it takes the same codes (month, quarter or "0A" for the year).
    ''' </summary>
    Public Function EstablecerPeriodoFichero340(ByVal data As FicherosModeloDetalle.EstFinalDataFile) As String
        Return EstablecerPeriodoFichero(data)
    End Function

End Module
