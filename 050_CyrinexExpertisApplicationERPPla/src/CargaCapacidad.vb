' Shows a per-centre capacity load grid for the current user, grouped by day, week or month. On
' load, and whenever the user picks a different grouping from the command bar, PintarControl
' queries a view chosen by the grouping, adds one row per centre coloured by its type, then one
' column per period, then one percentage cell per centre and period. The EnTipoAgrup field records
' the grouping last drawn so that choosing it again does nothing. Text comparison mode makes the
' centre and period key checks below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CargaCapacidad
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Enumeraciones"
    ''' <summary>
    ''' Grouping currently on screen. It starts at month, so the first paint on load is monthly, and
    ''' each Accion handler compares against it to skip redundant redraws.
    ''' </summary>
    Private EnTipoAgrup As Integer = EnumAgrup.PorMes

    Private Enum EnumAgrup
        PorDia = 0
        PorSemana = 1
        PorMes = 2
    End Enum

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region "CommandBar"
    ''' <summary>
    ''' Each command handler clears the grid and updates EnTipoAgrup before repainting, so the grid
    ''' never holds cells from two groupings at once.
    ''' </summary>
    Private Sub AccionPorSemana(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PorSemana.Click
        If EnTipoAgrup <> EnumAgrup.PorSemana Then
            CiControl1.ClearControl()
            EnTipoAgrup = EnumAgrup.PorSemana
            PintarControl(EnumAgrup.PorSemana)
        End If
    End Sub

    Private Sub AccionPorMes(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PorMes.Click
        If EnTipoAgrup <> EnumAgrup.PorMes Then
            CiControl1.ClearControl()
            EnTipoAgrup = EnumAgrup.PorMes
            PintarControl(EnumAgrup.PorMes)
        End If
    End Sub

    Private Sub AccionPorDia(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles PorDia.Click
        If EnTipoAgrup <> EnumAgrup.PorDia Then
            CiControl1.ClearControl()
            EnTipoAgrup = EnumAgrup.PorDia
            PintarControl(EnumAgrup.PorDia)
        End If
    End Sub

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Builds the whole grid from scratch in three passes over the same query result: rows, then
    ''' columns, then cells. It relies on CiControl1 having been cleared beforehand.
    ''' </summary>
    Private Sub PintarControl(ByVal TipoAgrup As EnumAgrup)
        Dim FechaAnt As String
        Dim CentroAnt As String
        Dim Vista As String
        Dim IDUsuario As Guid = ExpertisApp.Token.UserID
        Dim MyBE As New DataEngine
        Dim MyBrPR As New Centro
        Dim dr As DataRow
        Dim dtProd As DataTable
        Dim dtPR As DataTable
        Dim Flt As New Filter
        Dim ColorC As System.Drawing.Color
        Dim ColorP As System.Drawing.Color
        Dim nCarga As Int32
        Dim nPlan As Int32
        Dim C As Long
        Dim P As Long
        Dim SubFlt As Filter
        Dim II, J, iK As Integer
        Dim nColumnIndex As Integer
        Dim nRowIndex As Integer
        Dim dr3() As DataRow
        Dim dr33() As DataRow
        Dim draAgrup() As DataRow
        Dim kAgrup As Integer
        Dim drPRArr2() As DataRow
        Dim drAgrup As DataRow

        Dim colID As String
        ' The view and its period column go together: colID names the column in that view that
        ' holds the day, week or month key.
        Select Case TipoAgrup
            Case EnumAgrup.PorDia
                Vista = "vPlanifCargaCentroDia"
                colID = "Fecha"
            Case EnumAgrup.PorSemana
                Vista = "vPlanifCargaCentroSemana"
                colID = "Semana"
            Case EnumAgrup.PorMes
                Vista = "vPlanifCargaCentroMes"
                colID = "Mes"
        End Select

        If IDUsuario <> Guid.NewGuid() Then
            Flt.Add(New GuidFilterItem("IDUsuario", FilterOperator.Equal, IDUsuario))
        End If

        ' Rows come back for this user only, ordered by centre and period.
        dtProd = MyBE.Filter(Vista, Flt, Nothing, "IDCentro, " & colID, False, False)
        dtPR = MyBrPR.Filter()

        ' Painting stays off while rows, columns and items are added, and it is turned back on
        ' only at the end of the method.
        CiControl1.CanPaint = False
        CiControl1.MaxValue = dtProd.Rows.Count
        CiControl1.Levels = 1
        'Dibujar primero las Filas

        draAgrup = dtProd.Select("", "IDCentro ASC")
        ' Rows are sorted by centre, so comparing with the previous centre adds each centre once.
        ' Its description and type flags come from the centre table.
        For kAgrup = 0 To draAgrup.Length - 1
            drAgrup = draAgrup(kAgrup)
            If CentroAnt <> drAgrup("IDCentro") Then
                CentroAnt = drAgrup("IDCentro")
                SubFlt = New Filter
                SubFlt.Add("IDCentro", FilterOperator.Equal, CentroAnt)
                drPRArr2 = dtPR.Select(SubFlt.Compose(New AdoFilterComposer))

                'Mirar el Tipo de Centro para colorearlo de una manera u otra
                If CBool(drPRArr2(0)("Critico")) Then
                    CiControl1.AddRow(New CIDisplay.Row(CentroAnt, drPRArr2(0)("DescCentro"), Color.Red, 0))
                ElseIf CBool(drPRArr2(0)("Programable")) Then
                    CiControl1.AddRow(New CIDisplay.Row(CentroAnt, drPRArr2(0)("DescCentro"), Color.LightGreen, 1))
                Else
                    CiControl1.AddRow(New CIDisplay.Row(CentroAnt, drPRArr2(0)("DescCentro"), Color.LightBlue, 2))
                End If
            End If
        Next

        'Dibujar luego las columnas
        'Aqui se podria ordenar alfabéticamente
        Dim drAgruparr() As DataRow = dtProd.Select("", colID & " ASC")
        For kAgrup = 0 To drAgruparr.Length - 1
            drAgrup = drAgruparr(kAgrup)
            ' Sorting by period puts equal keys next to each other, so each distinct period
            ' becomes one column.
            If FechaAnt <> drAgrup(colID) Then
                FechaAnt = drAgrup(colID)
                Select Case TipoAgrup
                    Case EnumAgrup.PorDia
                        CiControl1.AddColumn(New CIDisplay.Column(drAgrup(colID), drAgrup(colID)))
                    Case EnumAgrup.PorSemana, EnumAgrup.PorMes
                        ' Week and month keys are shown split, for example "202405" becomes "2024
                        ' / 05" from its first four and last two characters.
                        CiControl1.AddColumn(New CIDisplay.Column(drAgrup(colID), Strings.Left(drAgrup(colID), 4) & " / " & Strings.Right(drAgrup(colID), 2)))
                End Select
            End If
        Next

        'Por ultimo empezar la asignación
        Dim dra As DataRow() = dtProd.Select("", colID & " ASC, IDCentro ASC")
        For iK = 0 To dra.Length - 1
            dr = dra(iK)
            ' Rows with zero capacity get no cell, which also avoids dividing by zero.
            If dr("Capacidad") <> 0 Then
                ' The percentages are stored in Long, so they are rounded. For example, CargaR 45
                ' with Capacidad 60 gives C = 75, which is green.
                C = ((dr("CargaR") / dr("Capacidad")) * 100)
                If C > 100 Then
                    ColorC = Color.Red
                    nCarga = 0
                Else
                    ColorC = Color.LightGreen
                    nCarga = 1
                End If

                P = ((dr("CargaP") / dr("Capacidad")) * 100)
                If P > 100 Then
                    ColorP = Color.Red
                    nPlan = 0
                Else
                    ' Planned load turns red when it overflows alone or together with the real
                    ' load. For example, C = 75 with CargaP 30 on 60 gives P = 50, and 125 is red.
                    If C + P > 100 Then
                        ColorP = Color.Red
                        nPlan = 0
                    Else
                        ColorP = Color.LightGreen
                        nPlan = 1
                    End If
                End If

                ' Finds the grid row whose key matches this centre, then walks every column of
                ' that row.
                For II = 0 To CiControl1.Rows.Length - 1
                    If CType(CiControl1.Rows(II), CIDisplay.Header).Key = dr("IDCentro") Then
                        nRowIndex = CType(CiControl1.Rows(II), CIDisplay.Header).Index
                        For J = 0 To CiControl1.Columns.Length - 1
                            If CType(CiControl1.Columns(J), CIDisplay.Header).Key = dr(colID) Then
                                nColumnIndex = CType(CiControl1.Columns(J), CIDisplay.Header).Index

                                ' Any earlier item in the target cell, such as a placeholder added
                                ' below, is deleted before the real value goes in.
                                dr3 = CiControl1.dtItems.Select("c = " & CType(CiControl1.Columns(J), CIDisplay.Header).Index & " AND r = " & nRowIndex)
                                If dr3.Length > 0 Then
                                    dr3(0).Delete()
                                End If

                                ' The real load takes priority. The planned percentage is shown
                                ' only when the real load is zero.
                                If C > 0 Then
                                    CiControl1.AddItem(C, C & "%", nColumnIndex, nRowIndex, 0, ColorC, nCarga)
                                ElseIf P > 0 Then
                                    CiControl1.AddItem(P, P & "%", nColumnIndex, nRowIndex, 0, ColorP, nPlan)
                                End If
                            Else
                                ' Other columns of this row get a white 0% placeholder at level -1
                                ' if they are still empty, so every cell of a centre row has an
                                ' item.
                                dr33 = CiControl1.dtItems.Select("c = " & CType(CiControl1.Columns(J), CIDisplay.Header).Index & " AND r = " & nRowIndex)
                                If dr33.Length <= 0 Then
                                    CiControl1.AddItem(0, 0 & "%", CType(CiControl1.Columns(J), CIDisplay.Header).Index, CType(CiControl1.Rows(II), CIDisplay.Header).Index, 0, Color.White, -1)
                                End If

                            End If
                        Next
                        ' Stops after the first matching row.
                        Exit For
                    End If
                Next
            End If
        Next
        CiControl1.CanPaint = True
    End Sub

#End Region

#Region "Eventos, Load"
    Private Sub CargaCapacidad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Switching to Normal first and then to Maximized forces the window to maximize before the
        ' first paint.
        WindowState = FormWindowState.Normal
        WindowState = FormWindowState.Maximized
        PintarControl(EnTipoAgrup)
    End Sub

#End Region

End Class
