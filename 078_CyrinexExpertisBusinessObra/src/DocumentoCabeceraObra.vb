' Serves as the base for documents built around one work header row. Both constructors load an
' existing header, either by primary key or from an update package, and register it with the base
' document before derived classes add their child tables. Derived classes supply the header entity
' name and key columns through EntidadCabecera and PrimaryKeyCab.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public MustInherit Class DocumentoCabeceraObra
    Inherits Business.General.Document

    Public RecalcularObra As Boolean = False
    Public cabecera As Cabecera
    Public TipoMnto As enumTipoObra

    Public MustOverride Function EntidadCabecera() As String
    Public MustOverride Function PrimaryKeyCab() As String()

    ''' <summary>
    ''' Runs from the base constructor, so overrides of EntidadCabecera and PrimaryKeyCab execute
    ''' before derived field initializers and must not rely on derived instance fields. The
    ''' new-record branch keys the header by entity name, while both load branches key it by the
    ''' concrete type name.
    ''' </summary>
    Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As Cabecera = Nothing, Optional ByVal UpdtPkg As UpdatePackage = Nothing, Optional ByVal PrimaryKey As Object() = Nothing)
        Dim bh As BusinessHelper
        Dim dtCabecera As DataTable
        Dim dtCab As DataTable
        If AddNew Then
            bh = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)
            dtCabecera = bh.AddNew()
            dtCabecera.Rows.Add(dtCabecera.NewRow)
            MyBase.AddHeader(Me.EntidadCabecera, dtCabecera)
        Else
            If UpdtPkg Is Nothing Then
                Dim bh2 As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)
                dtCab = bh2.SelOnPrimaryKey(PrimaryKey)
                MyBase.AddHeader(Me.GetType.Name, dtCab)
            Else
                MyBase.AddHeader(Me.GetType.Name, UpdtPkg.Item(Me.EntidadCabecera).First)
                Dim filter() As String = Me.PrimaryKeyCab
                MyBase.MergeData(UpdtPkg, Me.EntidadCabecera, filter, filter, False)
            End If
        End If
    End Sub

    Sub New(ByVal UpdtPkg As Global.Cyrinex.Expertis.Engine.BE.UpdatePackage)
        Me.LoadEntityHeader(False, Nothing, UpdtPkg, Nothing)
    End Sub

    Sub New(ByVal ParamArray PrimaryKey() As Object)
        Me.LoadEntityHeader(False, Nothing, Nothing, PrimaryKey)
    End Sub


End Class
