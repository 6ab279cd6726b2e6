' Lets the user choose a route for each tree node flagged "Fábrica" and returns the choices as a
' table of article and route IDs. The caller fills the write-only properties. ExplosionRutas loads
' the candidate routes for the components in DataSource into MDtRuta. Each TvRutas node keeps its
' state in a "#"-separated Tag: level, article ID, description, Fábrica flag, route ID and route
' description. AfterSelect reads the Tag into lblInfo and AdvRuta, SelectionChanged writes the
' chosen route back into it, and Continuar gathers the Tags into MDtReturn.
Option Compare Text

#Region " Imports "

Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

#End Region

Public Class frmRutaPlanControl
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Declaraciones"

    Private MstrArticulo As String
    Private MStrRuta As String
    Private MStrDescRuta As String
    Private MDtData As DataTable
    
    ''' <summary>
    ''' Route rows keyed by IDArticulo, filled by ExplosionRutas and read by RutaArticulo and
    ''' RutaPorDefecto; CmdContinuar only builds a result while this is not Nothing.
    ''' </summary>
    Private MDtRuta As DataTable
    Private MDtRutaProc As DataTable

    ''' <summary>
    ''' Result built by CmdContinuar_Click: one (IDArticulo, IDRuta) row per root node flagged
    ''' Fábrica.
    ''' </summary>
    Private MDtReturn As DataTable


#End Region

#Region "Propiedades"

    ''' <summary>
    ''' The setters only store the values, so the caller must set them before the form loads.
    ''' </summary>
    Public WriteOnly Property Articulo() As String
        Set(ByVal value As String)
            Me.MstrArticulo = value
        End Set
    End Property

    Public WriteOnly Property Ruta() As String
        Set(ByVal value As String)
            Me.MStrRuta = value
        End Set
    End Property

    Public WriteOnly Property DescRuta() As String
        Set(ByVal value As String)
            Me.MStrDescRuta = value
        End Set
    End Property

    Public WriteOnly Property DataSource() As DataTable
        Set(ByVal value As DataTable)
            Me.MDtData = value
        End Set
    End Property

    Public WriteOnly Property RutaProceso() As DataTable
        Set(ByVal value As DataTable)
            Me.MDtRutaProc = value
        End Set
    End Property

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Clears the AdvRuta search box; TvRutas_AfterSelect then sets it again from the node's Tag.
    ''' </summary>
    Private Sub ActualizarLista(ByVal StrArticulo As String)
        Dim dt As DataTable

        dt = RutaArticulo(StrArticulo)

        Me.AdvRuta.Value = Nothing
        Me.AdvRuta.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Picks a route in this order: the type route (IDTipoRutaArticulo) when the first matching row
    ''' has TipoRuta set, then a row with Principal=1, then the first row. Appending String.Empty
    ''' turns DBNull fields into empty text.
    ''' </summary>
    Private Function RutaPorDefecto(ByVal StrArticulo As String)
        Dim Rows() As DataRow
        Dim Dt As DataTable


        Dim newRow As Object

        If Length(StrArticulo) > 0 Then
            If Not MDtRuta Is Nothing Then
                Dt = MDtRuta.Clone

                Rows = Dt.Select("IDArticulo='" & StrArticulo & "'")

                If Rows.Length > 0 Then

                    If Rows(0)("TipoRuta") Then
                        newRow.ID = Rows(0)("IDTipoRutaArticulo") & String.Empty
                        newRow.Desc = Rows(0)("DescTipoRuta") & String.Empty
                    Else
                        Rows = Dt.Select("IDArticulo='" & StrArticulo & "' AND Principal=1")

                        If Rows.Length > 0 Then
                            newRow.ID = Rows(0)("IDRuta") & String.Empty
                            newRow.Desc = Rows(0)("DescRuta") & String.Empty
                        Else
                            Rows = Dt.Select("IDArticulo='" & StrArticulo & "'")

                            If Rows.Length > 0 Then
                                newRow.ID = Rows(0)("IDRuta") & String.Empty
                                newRow.Desc = Rows(0)("DescRuta") & String.Empty
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Return newRow
    End Function


    ''' <summary>
    ''' Returns Nothing when the article is empty or MDtRuta is not loaded, because those paths end
    ''' without a Return. It works on a copy, so MDtRuta is not changed.
    ''' </summary>
    Private Function RutaArticulo(ByVal StrArticulo As String) As DataTable

        If Len(StrArticulo) > 0 Then
            If Not Me.MDtRuta Is Nothing Then

                Dim DtCopy As DataTable
                Dim DtResult As New DataTable
                With DtResult
                    .Columns.Add("IDRuta")
                    .Columns.Add("DescRuta", GetType(String))
                    .Columns.Add("TipoRuta", GetType(Integer))
                    .Columns.Add("Principal", GetType(Integer))
                End With

                DtCopy = MDtRuta.Copy
                Dim Rows() As DataRow = DtCopy.Select("IDArticulo='" & StrArticulo & "'")
                For Each Row As DataRow In Rows
                    ' Values are copied by column name, so any other columns of the source
                    ' are left out.
                    DtResult.Rows.Add(Row("IDRuta"), Row("DescRuta"), Row("TipoRuta"), Row("Principal"))
                Next
                Return DtResult

            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a quoted list of component IDs from DataSource and loads their routes into MDtRuta,
    ''' replacing any earlier contents.
    ''' </summary>
    Private Sub ExplosionRutas()
        Dim StrArticulos As String

        If Not MDtData Is Nothing AndAlso MDtData.Rows.Count > 0 Then
            Dim Dt As DataTable = MDtData.Copy
            Dim Rows() As DataRow = Dt.Select

            For Each Row As DataRow In Rows
                If Length(StrArticulos) > 0 Then
                    StrArticulos = StrArticulos & ","
                End If
                ' For components A and B the list becomes 'A','B', used as the values of the IN
                ' filter on IDArticulo.
                StrArticulos = StrArticulos & "'" & Row("IDComponente") & "'"
            Next

            If Length(StrArticulos) > 0 Then
                Dim BE As New BE.DataEngine

                MDtRuta = BE.Filter("vFrmPlanControlRutaExp", New InListFilterItem("IDArticulo", StrArticulos, True), Nothing, Nothing, False, False)
            End If
        End If
    End Sub

    Private Sub LoadDatos()
    End Sub

    Private Sub FrmRutaPlanControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadDatos()
    End Sub

    ''' <summary>
    ''' MDtRuta is reset here while MDtReturn is rebuilt from the node Tags, not from route data.
    ''' </summary>
    Private Sub CmdContinuar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdContinuar.Click
        If Not Me.MDtRuta Is Nothing Then
            Me.MDtRuta = New DataTable
            Me.MDtReturn = New DataTable
            Me.MDtReturn.Columns.Add("IDArticulo", GetType(String))
            Me.MDtReturn.Columns.Add("IDRuta", GetType(String))

            Dim Node As TreeNode
            Dim StrData() As String
            Dim Row As DataRow

            ' Nodes holds only the root level, so child nodes are not visited.
            For Each Node In Me.TvRutas.Nodes
                StrData = Split(Node.Tag, "#")

                ' A Tag with no "#" splits into one element and is skipped.
                If UBound(StrData) > 0 Then
                    ' Only nodes flagged Fábrica are returned; IDRuta stays empty when no route
                    ' was chosen.
                    If CBool(StrData(3)) Then
                        Row = Me.MDtReturn.NewRow
                        Row("IDArticulo") = StrData(1)
                        Row("IDRuta") = StrData(4)

                        Me.MDtReturn.Rows.Add(Row)
                    End If
                End If
                StrData = Nothing
            Next
        End If

        ' OK is set even when MDtRuta is Nothing, so MDtReturn may then be unset.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

    ''' <summary>
    ''' Uses only the first selected row and writes it into the selected node's Tag fields 4 and 5.
    ''' </summary>
    Private Sub AdvRuta_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvRuta.SelectionChanged
        Dim Dt As DataTable = e.Selected
        Dim Node As TreeNode
        Dim StrTexto As String

        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            If Not Me.TvRutas.SelectedNode Is Nothing Then
                Node = Me.TvRutas.SelectedNode

                ' With no IDRuta, StrTexto stays Nothing and the node text shows only the article
                ' and its description.
                If Length(Dt.Rows(0)("IDRuta")) > 0 Then
                    StrTexto = " - [" & Dt.Rows(0)("IDRuta") & " - " & Dt.Rows(0)("DescRuta") & "]"
                End If

                Dim StrData() As String = Split(Node.Tag, "#")
                Node.Text = StrData(1) & " - " & StrData(2) & StrTexto
                StrData(4) = Dt.Rows(0)("IDRuta")
                StrData(5) = Dt.Rows(0)("DescRuta")

                ' The Tag is joined back so that AfterSelect and CmdContinuar read the new route.
                Node.Tag = Join(StrData, "#")

                Me.TvRutas.SelectedNode = Node
            End If
        End If
    End Sub

    Private Sub TvRutas_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TvRutas.AfterSelect
        Dim StrData() As String = Split(e.Node.Tag, "#")
        Dim StrTextoStock As String

        ' For the Tag "1#A1#Pieza#True#R1#Ruta 1" the label reads "Nivel : 1", then "A1 - Pieza",
        ' then "Fábrica", then "Ruta : R1 - Ruta 1".
        If UBound(StrData) > 0 Then
            StrTextoStock = "Nivel : " & StrData(0) & vbCrLf
            StrTextoStock = StrTextoStock & StrData(1) & " - " & StrData(2) & vbCrLf

            If CBool(StrData(3)) Then
                StrTextoStock = StrTextoStock & "Fábrica" & vbCrLf
            Else
                StrTextoStock = StrTextoStock & "Compra" & vbCrLf
            End If

            If Len(StrData(4)) > 0 Then
                StrTextoStock = StrTextoStock & "Ruta : " & StrData(4) & " - " & StrData(5)
            End If

            Me.lblInfo.Text = ExpertisApp.Traslate(StrTextoStock)

            ' Level 0 nodes can never have their route changed; at other levels, only nodes
            ' flagged Fábrica enable the search box.
            If CLng(StrData(0)) = 0 Then
                Me.AdvRuta.Enabled = False
            Else
                If CBool(StrData(3)) Then
                    Me.ActualizarLista(StrData(1))
                End If
                Me.AdvRuta.Enabled = CBool(StrData(3))
            End If

            ' This runs after ActualizarLista has cleared the box, so the box ends up showing the
            ' node's stored route.
            Me.AdvRuta.Value = StrData(4)
            Me.AdvRuta.Text = StrData(5)
        End If
    End Sub
End Class
