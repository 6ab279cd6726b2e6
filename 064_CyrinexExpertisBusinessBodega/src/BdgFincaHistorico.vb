''' <summary>
''' The history of a vineyard's characteristics (tbBdgFincaHistorico, one row a vineyard IDFinca and
''' day FechaMedicion): 005's vineyard screen offers to write one when a saved vineyard changes its
''' variety, frame, surface, vines, orientation, rootstock, type, irrigation, pruning or clones.
''' </summary>
Public Class BdgFincaHistorico
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFincaHistorico"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The vineyard's values on the day, and its clones (the screen's clones grid: IDClonVariedad, Superficie, Porcentaje).</summary>
    <Serializable()> Public Class stRegistroHistoricoFinca
        Public IDFinca As Guid
        Public FechaMedicion As Date
        Public IDVariedad As String
        Public IDMarco As String
        Public SuperficieViñedo As Double
        Public NCepas As Double
        Public IDOrientacion As String
        Public IDPortaInjerto As String
        Public IDTipoViñedo As String
        Public IDRiego As String
        Public IDPoda As String
        Public Clones As DataTable

        Public Sub New(ByVal IDFinca As Guid, ByVal FechaMedicion As Date, ByVal IDVariedad As String, ByVal IDMarco As String, _
                       ByVal SuperficieViñedo As Double, ByVal NCepas As Double, ByVal IDOrientacion As String, ByVal IDPortaInjerto As String, _
                       ByVal IDTipoViñedo As String, ByVal IDRiego As String, ByVal IDPoda As String, ByVal Clones As DataTable)
            Me.IDFinca = IDFinca
            Me.FechaMedicion = FechaMedicion
            Me.IDVariedad = IDVariedad
            Me.IDMarco = IDMarco
            Me.SuperficieViñedo = SuperficieViñedo
            Me.NCepas = NCepas
            Me.IDOrientacion = IDOrientacion
            Me.IDPortaInjerto = IDPortaInjerto
            Me.IDTipoViñedo = IDTipoViñedo
            Me.IDRiego = IDRiego
            Me.IDPoda = IDPoda
            Me.Clones = Clones
        End Sub
    End Class

    ''' <summary>
    ''' Writes the vineyard's history row of the day; its clones become a text, one line a clone that
    ''' stands in the grid ("IDClonVariedad: Superficie (Porcentaje%)").
    ''' </summary>
    <Task()> Public Shared Sub RegistroHistoricoFinca(ByVal data As stRegistroHistoricoFinca, ByVal services As ServiceProvider)
        Dim clones As New List(Of String)
        If Not data.Clones Is Nothing Then
            For Each rw As DataRow In data.Clones.Rows
                If rw.RowState <> DataRowState.Deleted Then
                    clones.Add(rw("IDClonVariedad") & ": " & Nz(rw("Superficie"), 0) & " (" & Nz(rw("Porcentaje"), 0) & "%)")
                End If
            Next
        End If
        Dim historico As New BdgFincaHistorico
        Dim dt As DataTable = historico.AddNew
        Dim dr As DataRow = dt.NewRow
        dr("IDFinca") = data.IDFinca
        dr("FechaMedicion") = data.FechaMedicion
        dr("IDVariedad") = data.IDVariedad
        dr("IDMarco") = data.IDMarco
        dr("SuperficieViñedo") = data.SuperficieViñedo
        dr("NCepas") = data.NCepas
        dr("IDOrientacion") = data.IDOrientacion
        dr("IDPortaInjerto") = data.IDPortaInjerto
        dr("IDTipoViñedo") = data.IDTipoViñedo
        dr("IDRiego") = data.IDRiego
        dr("IDPoda") = data.IDPoda
        dr("Clones") = String.Join(vbCrLf, clones.ToArray)
        dt.Rows.Add(dr)
        historico.Update(dt)
    End Sub

End Class
