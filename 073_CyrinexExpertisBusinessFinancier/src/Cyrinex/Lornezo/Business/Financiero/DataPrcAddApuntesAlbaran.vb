' Carries journal rows and analytic rows into the delivery-note posting process, plus one flag
' that links entries of the same document.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Global.Cyrinex.Expertis.Business.Financiero
    <Serializable()> _
    Public Class DataPrcAddApuntesAlbaran
        Inherits DataPrcAddApuntes

        ''' <summary>
        ''' When this is True and multiple accounting is on, a failed entry also fails the same
        ''' document's entries in other years. PrcAddApuntesAlbaranCompra also skips its own commit
        ''' in that case.
        ''' </summary>
        Public AsientoMultipleObligatorio As Boolean

        ''' <summary>
        ''' The first three arguments go to the base class unchanged.
        ''' </summary>
        Public Sub New(ByVal Apuntes As Data.DataTable, ByVal Analitica As Data.DataTable, Optional ByVal AsientoManual As Boolean = False, Optional ByVal AsientoMultipleObligatorio As Boolean = False)
            MyBase.New(Apuntes, Analitica, AsientoManual)
            Me.AsientoMultipleObligatorio = AsientoMultipleObligatorio
        End Sub

    End Class
End Namespace
