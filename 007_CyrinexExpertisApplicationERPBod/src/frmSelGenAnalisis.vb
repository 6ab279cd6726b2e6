' Lets the user pick one or more fincas, observatorios or depósitos from a checkable grid and
' hands them back to the caller as DataOrigen objects. The caller must set Origen before the form
' loads, because the Load handler calls LoadData, which uses that value to choose the grid
' columns, the caption suffix and the entity queried. Typing in the description box or pressing
' the filter button narrows the grid through a RowFilter on the bound table. On Aceptar, with at
' least one row checked, SaveData copies the checked rows into the list exposed by ListOrigenes
' and the dialog returns OK. Cancelar returns Cancel and leaves the list as it was.
Option Compare Text
Imports System.Windows.Forms
Imports System.Linq
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Business.Bodega
Imports Janus.Windows.GridEX
Public Class frmSelGenAnalisis


    ''' <summary>
    ''' Kind of source being selected; every Select Case in the form branches on it, and a value
    ''' matching none of the three cases leaves the grid with no added columns and an empty table.
    ''' </summary>
    Private MOrigen As enumBdgTipoAnalisisCabGen
    ''' <summary>
    ''' Filled only by SaveData, which appends the checked rows in the sort order of their code
    ''' column.
    ''' </summary>
    Private MLstOrigen As New List(Of DataOrigen)

    ''' <summary>
    ''' Table bound to the grid; FiltrarDatos reaches it again through GrdOrigenAnalisis.DataSource
    ''' rather than through this field.
    ''' </summary>
    Private MDtData As New DataTable

#Region " Inicialización "

    ''' <summary>
    ''' Has no getter and is read in LoadData during Load, so it has to be assigned before the form
    ''' is shown.
    ''' </summary>
    Public WriteOnly Property Origen() As enumBdgTipoAnalisisCabGen
        Set(ByVal value As enumBdgTipoAnalisisCabGen)
            MOrigen = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the list instance itself, so the caller reads the selection after the dialog closes
    ''' with OK.
    ''' </summary>
    Public ReadOnly Property ListOrigenes() As List(Of DataOrigen)
        Get
            Return MLstOrigen
        End Get
    End Property

    ''' <summary>
    ''' Adds the columns for the chosen source to the grid, loads that source's rows ordered by
    ''' code, and binds them.
    ''' </summary>
    Private Sub LoadData()

        Select Case MOrigen
            Case enumBdgTipoAnalisisCabGen.Finca
                ' Appends the source name to whatever caption the frame already has.
                FrmOrigen.Text = FrmOrigen.Text & "Fincas"
                Dim GrdColIDFinca As New GridEXColumn
                GrdColIDFinca.DataMember = "IDFinca"
                GrdColIDFinca.ColumnType = ColumnType.Text
                GrdColIDFinca.EditType = EditType.NoEdit
                ' Kept hidden but present in the table because SaveData reads IDFinca from each
                ' checked row to fill DataOrigen.IDFinca.
                GrdColIDFinca.Visible = False
                GrdOrigenAnalisis.Columns.Add(GrdColIDFinca)

                Dim GrdColCFinca As New GridEXColumn
                GrdColCFinca.DataMember = "CFinca"
                GrdColCFinca.Caption = "Finca"
                GrdColCFinca.ColumnType = ColumnType.Text
                GrdColCFinca.EditType = EditType.NoEdit
                GrdColCFinca.Width = 80
                GrdOrigenAnalisis.Columns.Add(GrdColCFinca)

                Dim GrdColDescFinca As New GridEXColumn
                GrdColDescFinca.DataMember = "DescFinca"
                GrdColDescFinca.Caption = "Desc. Finca"
                GrdColDescFinca.EditType = EditType.NoEdit
                GrdColDescFinca.ColumnType = ColumnType.Text
                GrdColDescFinca.Width = 200
                GrdOrigenAnalisis.Columns.Add(GrdColDescFinca)

                ' Selects the three bound columns with an empty filter, ordered by CFinca.
                MDtData = (New BdgFinca).Filter("IDFinca, CFinca, DescFinca", String.Empty, "CFinca")
            Case enumBdgTipoAnalisisCabGen.Observatorio
                FrmOrigen.Text = FrmOrigen.Text & "Observatorio"
                Dim GrdColIDObservatorio As New GridEXColumn
                GrdColIDObservatorio.DataMember = "IDObservatorio"
                GrdColIDObservatorio.ColumnType = ColumnType.Text
                GrdColIDObservatorio.EditType = EditType.NoEdit
                ' Observatorios have no separate code column, so the ID itself is shown as the
                ' visible code.
                GrdColIDObservatorio.Caption = "Observatorio"
                GrdColIDObservatorio.Width = 80
                GrdOrigenAnalisis.Columns.Add(GrdColIDObservatorio)

                Dim GrdColDescObservatorio As New GridEXColumn
                GrdColDescObservatorio.DataMember = "DescObservatorio"
                GrdColDescObservatorio.ColumnType = ColumnType.Text
                GrdColDescObservatorio.EditType = EditType.NoEdit
                GrdColDescObservatorio.Caption = "Desc. Observatorio"
                GrdColDescObservatorio.Width = 200
                GrdOrigenAnalisis.Columns.Add(GrdColDescObservatorio)

                MDtData = (New BdgObservatorio).Filter("IDObservatorio, DescObservatorio", String.Empty, "IDObservatorio")
            Case enumBdgTipoAnalisisCabGen.Deposito
                FrmOrigen.Text = FrmOrigen.Text & "Depósito"
                Dim GrdColIDDeposito As New GridEXColumn
                GrdColIDDeposito.DataMember = "IDDeposito"
                GrdColIDDeposito.ColumnType = ColumnType.Text
                GrdColIDDeposito.EditType = EditType.NoEdit
                GrdColIDDeposito.Caption = "Depósito"
                GrdColIDDeposito.Width = 80
                GrdOrigenAnalisis.Columns.Add(GrdColIDDeposito)

                Dim GrdColDescDeposito As New GridEXColumn
                GrdColDescDeposito.DataMember = "DescDeposito"
                GrdColDescDeposito.ColumnType = ColumnType.Text
                GrdColDescDeposito.EditType = EditType.NoEdit
                GrdColDescDeposito.Caption = "Desc. Depósito"
                GrdColDescDeposito.Width = 200
                GrdOrigenAnalisis.Columns.Add(GrdColDescDeposito)

                MDtData = (New BdgDeposito).Filter("IDDeposito, DescDeposito", String.Empty, "IDDeposito")
        End Select

        ' Called before DataSource is assigned, so the grid is bound to the table as it stands
        ' after this call.
        GrdOrigenAnalisis.AddCheckColumnToDataSource(MDtData, Nothing)

        GrdOrigenAnalisis.DataSource = MDtData
    End Sub

#End Region

#Region " GUI "

    ''' <summary>
    ''' Turns the checked grid rows into DataOrigen entries, using the code column of the current
    ''' source as the sort key.
    ''' </summary>
    Private Sub SaveData()
        Dim StrCriterio As String = String.Empty
        Select Case MOrigen
            Case enumBdgTipoAnalisisCabGen.Finca
                StrCriterio = "CFinca"
            Case enumBdgTipoAnalisisCabGen.Observatorio
                StrCriterio = "IDObservatorio"
            Case enumBdgTipoAnalisisCabGen.Deposito
                StrCriterio = "IDDeposito"
        End Select

        Dim DrTmp As DataRow
        Dim IntPosCabConsumo As Integer

        ' Sorting by the code column means checked fincas with CFinca "F02" and "F01" are added as
        ' F01 then F02.
        Dim ArRows As DataRow() = Me.GrdOrigenAnalisis.CheckedRecords.Select(String.Empty, StrCriterio)
        For IntPosCabConsumo = 0 To ArRows.Length - 1

            DrTmp = ArRows(IntPosCabConsumo)
            Select Case MOrigen
                Case enumBdgTipoAnalisisCabGen.Finca
                    MLstOrigen.Add(New DataOrigen(CStr(DrTmp.Item("CFinca")), _
                                                          CStr(DrTmp.Item("DescFinca")), _
                                                          DrTmp.Item("IDFinca")))
                Case enumBdgTipoAnalisisCabGen.Observatorio
                    ' Passing Nothing for the Guid parameter yields Guid.Empty, so only finca
                    ' entries carry a real IDFinca.
                    MLstOrigen.Add(New DataOrigen(CStr(DrTmp.Item("IDObservatorio")), _
                                                          CStr(DrTmp.Item("DescObservatorio")), _
                                                          Nothing))
                Case enumBdgTipoAnalisisCabGen.Deposito
                    MLstOrigen.Add(New DataOrigen(CStr(DrTmp.Item("IDDeposito")), _
                                                          CStr(DrTmp.Item("DescDeposito")), _
                                                          Nothing))

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Escapes text for a RowFilter LIKE pattern: wildcards and brackets are wrapped in brackets
    ''' and single quotes are doubled, so "O'Neil 50%" becomes "O''Neil 50[%]" and "[A]" becomes
    ''' "[[]A[]]".
    ''' </summary>
    Private Function EscaparFiltro(ByVal Texto As String) As String
        Dim Sb As New System.Text.StringBuilder
        For Each Ch As Char In Texto
            Select Case Ch
                Case "*"c, "%"c, "["c, "]"c
                    Sb.Append("[").Append(Ch).Append("]")
                Case "'"c
                    Sb.Append("''")
                Case Else
                    Sb.Append(Ch)
            End Select
        Next
        Return Sb.ToString()
    End Function

    Private Sub FiltrarDatos()

        ' A non-empty filter text becomes a contains match on the description column of the
        ' current source; an empty one clears the filter.
        If Length(Me.TxtFilDescripcion.Text) > 0 Then
            Select Case MOrigen
                Case enumBdgTipoAnalisisCabGen.Finca
                    ' For the text "Alta" the filter is DescFinca LIKE '*Alta*', the leading and
                    ' trailing asterisks giving a match anywhere in the description.
                    CType(Me.GrdOrigenAnalisis.DataSource, DataTable).DefaultView.RowFilter = "DescFinca LIKE '*" & EscaparFiltro(Me.TxtFilDescripcion.Text) & "*'"
                Case enumBdgTipoAnalisisCabGen.Observatorio
                    CType(Me.GrdOrigenAnalisis.DataSource, DataTable).DefaultView.RowFilter = "DescObservatorio LIKE '*" & EscaparFiltro(Me.TxtFilDescripcion.Text) & "*'"
                Case enumBdgTipoAnalisisCabGen.Deposito
                    CType(Me.GrdOrigenAnalisis.DataSource, DataTable).DefaultView.RowFilter = "DescDeposito LIKE '*" & EscaparFiltro(Me.TxtFilDescripcion.Text) & "*'"
            End Select
        Else
            ' Clearing the RowFilter shows all rows of the bound table again.
            CType(Me.GrdOrigenAnalisis.DataSource, DataTable).DefaultView.RowFilter = String.Empty
        End If
    End Sub

    Private Sub frmSelGenAnalisis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub BtnCheckAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCheckAll.Click
        Me.GrdOrigenAnalisis.CheckAllRecords()
    End Sub


    Private Sub BtnUnCheckAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUnCheckAll.Click
        Me.GrdOrigenAnalisis.UnCheckAllRecords()
    End Sub


    ''' <summary>
    ''' Runs on every key release, so the grid narrows as the user types; BtnFiltrar applies the
    ''' same filter on demand.
    ''' </summary>
    Private Sub TxtFilDescripcion_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFilDescripcion.KeyUp
        FiltrarDatos()
    End Sub

    Private Sub BtnFiltrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFiltrar.Click
        FiltrarDatos()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Without at least one checked row the dialog stays open and only a warning is shown.
        If Me.GrdOrigenAnalisis.CheckedRecordsCount > 0 Then
            SaveData()
            ' Setting DialogResult on a form shown modally closes it and returns OK to the caller,
            ' which can then read ListOrigenes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado registros en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region " Objetos para recuperar los datos de pantalla "
    ''' <summary>
    ''' Carries one selected row back to the caller: its code, its description and, for fincas only,
    ''' its IDFinca.
    ''' </summary>
    Public Class DataOrigen
        ''' <summary>
        ''' Holds CFinca, IDObservatorio or IDDeposito depending on the source the form was opened
        ''' for.
        ''' </summary>
        Public IDOrigen As String
        ''' <summary>
        ''' Guid.Empty for observatorios and depósitos, since SaveData passes Nothing for them.
        ''' </summary>
        Public IDFinca As Guid
        Public DescOrigen As String

        Public Sub New()

        End Sub
        Public Sub New(ByVal IDOrigen As String, ByVal DescOrigen As String, ByVal IDFinca As Guid)
            Me.IDOrigen = IDOrigen
            Me.DescOrigen = DescOrigen
            Me.IDFinca = IDFinca
        End Sub
    End Class
#End Region

End Class
