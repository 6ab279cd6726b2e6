' Builds a selection dialog listing the model table, its detail table, and the procedures and
' views named in the detail rows, so the user can tick which to generate scripts for.
' DtModeloDetalle must be set before the form loads, because the Load handler builds the list from
' it. The list lives in a DataTable bound to GrdData, and every button handler reads and edits
' that bound table. On accept, each ticked row becomes a DataProcsViews item in StDataScripts, and
' the dialog closes with OK.
Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Ficheros.XSDToXML
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI


Public Class FrmGenScripts

#Region " Atributos "
#End Region

#Region " Propiedades "
    ''' <summary>
    ''' Filled only by SaveData, and read by the caller through StDataScripts after the dialog
    ''' returns OK.
    ''' </summary>
    Private MyDataScripts As New List(Of DataProcsViews)
    Public ReadOnly Property StDataScripts() As List(Of DataProcsViews)
        Get
            Return MyDataScripts
        End Get
    End Property

    ''' <summary>
    ''' Must be assigned before Load: LoadData filters it by its Tipo column, and SaveData reads
    ''' IDTipoFichero from its first row.
    ''' </summary>
    Private MyDtModeloDetalle As DataTable
    Public WriteOnly Property DtModeloDetalle() As DataTable
        Set(ByVal value As DataTable)
            MyDtModeloDetalle = value
        End Set
    End Property

#End Region

#Region " Construcción y destrucción de objetos "
#End Region

#Region " Métodos privados "
    ''' <summary>
    ''' Column layout shared by the grid binding, the filters on Check and NombreDatos, and the
    ''' values SaveData copies into DataProcsViews.
    ''' </summary>
    Private Function NewDataTable() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Check", GetType(Boolean))
        dt.Columns.Add("NombreDatos", GetType(String))
        dt.Columns.Add("DescDatos", GetType(String))
        dt.Columns.Add("IncluirDatos", GetType(Boolean))
        dt.Columns.Add("TipoDatoScripts", GetType(Integer))
        Return dt
    End Function

    ''' <summary>
    ''' Adds the two table rows first, each marked for inclusion and typed tbModelo, then one row
    ''' per distinct procedure and view name.
    ''' </summary>
    Private Sub LoadData()
        Dim dt As DataTable = NewDataTable()
        Dim drCabe As DataRow = dt.NewRow

        drCabe("Check") = False
        drCabe("NombreDatos") = (New FicherosModelo).Table
        drCabe("DescDatos") = "Tabla: " & drCabe("NombreDatos")
        drCabe("IncluirDatos") = True
        drCabe("TipoDatoScripts") = enumTipoDatoScripts.tbModelo

        dt.Rows.Add(drCabe)

        Dim drDeta As DataRow = dt.NewRow

        drDeta("Check") = False
        drDeta("NombreDatos") = (New FicherosModeloDetalle).Table
        drDeta("DescDatos") = "Tabla: " & drDeta("NombreDatos")
        drDeta("IncluirDatos") = True
        drDeta("TipoDatoScripts") = enumTipoDatoScripts.tbModelo

        dt.Rows.Add(drDeta)

        Dim DrF As DataRow()
        ' Detail rows with these Tipo codes supply procedure names.
        DrF = MyDtModeloDetalle.Select("Tipo = " & 11 & " OR Tipo = " & 25 & " OR Tipo = " & 18 & " OR Tipo = " & 13)

        If DrF.Length > 0 Then
            For Each dr As DataRow In DrF
                ' Keeps the text before the first "(", or the whole expression if there is none.
                ' For example, "CalcPrecio(@ID)" gives "CalcPrecio".
                Dim FnSp As String = Microsoft.VisualBasic.Left(dr("Expresion"), IIf(CStr(dr("Expresion")).IndexOf("(") <> -1, CStr(dr("Expresion")).IndexOf("("), CStr(dr("Expresion")).Length))
                ' Skips names already listed, including the two table names, so each name appears
                ' once.
                Dim Rw As DataRow() = dt.Select("NombreDatos = '" & FnSp & "'")
                If Rw.Length <= 0 Then
                    Dim drProc As DataRow = dt.NewRow
                    drProc("Check") = False
                    drProc("NombreDatos") = FnSp
                    drProc("DescDatos") = "Procedimiento: " & drProc("NombreDatos")
                    drProc("IncluirDatos") = False
                    drProc("TipoDatoScripts") = enumTipoDatoScripts.tbProcedimiento
                    dt.Rows.Add(drProc)
                End If
            Next
        End If

        Dim FncView As DataRow()
        ' Procedures are added before views, so a name found by both filters stays listed as a
        ' procedure.
        FncView = MyDtModeloDetalle.Select("Tipo = " & 15 & " OR Tipo = " & 20 & " OR Tipo = " & 19 & " OR Tipo = " & 21 & " OR Tipo = " & 14)

        If FncView.Length > 0 Then
            For Each dr As DataRow In FncView
                Dim View As String = Microsoft.VisualBasic.Left(dr("Expresion"), IIf(CStr(dr("Expresion")).IndexOf("(") <> -1, CStr(dr("Expresion")).IndexOf("("), CStr(dr("Expresion")).Length))
                Dim Rw As DataRow() = dt.Select("NombreDatos = '" & View & "'")
                If Rw.Length <= 0 Then
                    Dim drView As DataRow = dt.NewRow
                    drView("Check") = False
                    drView("NombreDatos") = View
                    drView("DescDatos") = "Vista: " & drView("NombreDatos")
                    drView("IncluirDatos") = False
                    drView("TipoDatoScripts") = enumTipoDatoScripts.tbVista
                    dt.Rows.Add(drView)
                End If
            Next
        End If

        ' Marks the built rows as unchanged, so only the user's later edits count as changes.
        dt.AcceptChanges()

        ' Later handlers read the rows back from the grid's DataSource instead of keeping their
        ' own reference to the table.
        Me.GrdData.DataSource = dt

    End Sub

    Private Function CheckData() As Boolean
        Dim Dt As DataTable = Me.GrdData.DataSource
        Dim StrF As DataRow()
        ' In a Boolean column, the filter value 1 matches True, so this returns only the ticked
        ' rows.
        StrF = Dt.Select("Check = 1")
        If StrF.Length <= 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro para generar su/s script/s.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub SaveData()
        Dim Dt As DataTable = Me.GrdData.DataSource
        Dim StrF As DataRow()
        StrF = Dt.Select("Check = 1")

        For Each Dr As DataRow In StrF
            ' Every item gets the IDTipoFichero of the first detail row. The other values come
            ' from the ticked grid row, so Check is always True here.
            MyDataScripts.Add(New DataProcsViews(MyDtModeloDetalle.Rows(0).Item("IDTipoFichero"), Dr.Item("Check"), Dr.Item("NombreDatos"), Dr.Item("IncluirDatos"), Dr.Item("TipoDatoScripts")))
        Next

        ' Setting DialogResult closes a modal dialog, and the caller then reads StDataScripts.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

#End Region

#Region " Manejadores de eventos "
    Private Sub FrmGenScripts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            SaveData()
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Leaves StDataScripts empty, since SaveData is never reached.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheckAll.Click
        Dim Dt As DataTable = Me.GrdData.DataSource
        Dim StrF As DataRow()
        ' Select with no filter returns all rows, so every listed item is ticked at once.
        StrF = Dt.Select()
        For Each Dr As DataRow In StrF
            Dr("Check") = True
        Next
    End Sub

    Private Sub BtnUnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnCheckAll.Click
        Dim Dt As DataTable = Me.GrdData.DataSource
        Dim StrF As DataRow()
        StrF = Dt.Select()
        For Each Dr As DataRow In StrF
            ' Unticks every row, which makes CheckData refuse Accept until a row is ticked again.
            Dr("Check") = False
        Next
    End Sub

#End Region

End Class
