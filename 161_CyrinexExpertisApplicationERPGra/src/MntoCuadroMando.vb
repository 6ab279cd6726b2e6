' Edits a dashboard made of grid, chart and report-service panels laid out in the cells of
' TableMain, keyed by an area and a named configuration, and stores it through the CuadroMando and
' CuadroMandoComponentes business objects. On load the form fills a palette of draggable icons and
' the area and configuration menus, then applies the program alias. Design mode wraps every panel
' in a DesignContainer. Dropping an icon on the table adds a new panel at the cell under the
' cursor, and saving unwraps the panels and writes one header row plus one component row per
' panel. MRecordSate tracks pending changes, MIDArea and MIDConfig hold the current selection (-1
' for none), and MBlnCambiandoConfig mutes the change handlers while code, not the user, is
' updating the toolbar and the grid counters. Option Compare Text makes string comparisons, such
' as the alias Select Case blocks, ignore letter case.
Option Compare Text

Imports Janus.Windows.UI
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCuadroMando
    ''' <summary>
    ''' Snapshot of one control's cell and spans. Every routine that rebuilds TableMain takes these
    ''' snapshots first, because Controls.Clear() loses each control's position. The constructor
    ''' takes column, row, columnSpan, rowSpan, which is the order of the GetColumn, GetRow,
    ''' GetColumnSpan and GetRowSpan calls that feed it.
    ''' </summary>
    Private Structure TableInfo
        Dim Column As Integer
        Dim ColumnSpan As Integer
        Dim Row As Integer
        Dim RowSpan As Integer

        Public Sub New(ByVal column__1 As Integer, ByVal row__2 As Integer, ByVal columnSpan__3 As Integer, ByVal rowSpan__4 As Integer)
            Me.Column = column__1
            Me.Row = row__2
            Me.RowSpan = rowSpan__4
            Me.ColumnSpan = columnSpan__3
        End Sub
    End Structure

    ''' <summary>
    ''' Header rows of the configurations for the current area. LoadConfigs fills this by a filter,
    ''' and GuardarConfig creates it through AddNew when the filter gave Nothing.
    ''' </summary>
    Private MDtConfigs As DataTable
    ''' <summary>
    ''' Component rows of the loaded configuration, one per panel. Both save paths and BorrarConfig
    ''' pass this table to the business object.
    ''' </summary>
    Private MDtComponentes As DataTable
    ''' <summary>
    ''' Header row found for the loaded IDConfig. BorrarConfig and the Modified save path read index
    ''' 0, so both need a configuration that has been loaded through AccionCargarConfig.
    ''' </summary>
    Private DrConfig() As DataRow
    ''' <summary>
    ''' Pending-change state. It is Any at start, Added for a new configuration, and Modified for
    ''' edits. Deleted is what save, cancel and delete leave behind, and FormClosing treats it like
    ''' Any, meaning nothing is pending.
    ''' </summary>
    Private MRecordSate As Engine.UI.RecordsState
    Private MIDConfig As Integer = -1
    Private MIDArea As Integer = -1
    Private MBlnCambiandoConfig As Boolean = False

#Region "Controles"
    ''' <summary>
    ''' Builds the drag palette. Each icon's Tag holds the control instance from the list, and
    ''' AgregarControl compares that instance's exact type to decide which panel to create. The icon
    ''' Name becomes the prefix of the new panel's name.
    ''' </summary>
    Private Sub LoadControls()
        Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.None

        Dim Ctrls() As CtrlListInfo = ControlList.GetControlList()
        For Each Ctrl As CtrlListInfo In Ctrls
            Dim Img As PictureBox = Ctrl.Image

            Img.Tag = Ctrl.Control
            Img.Name = Ctrl.Name

            Tips.SetToolTip(Img, "Insertar un objeto tipo: " & Ctrl.Name & ".")
            ' MouseDown starts a drag whose data is the PictureBox itself, so the drop side looks
            ' for GetType(PictureBox). DragOver on the icon allows Copy so the cursor shows a
            ' valid drag from the start.
            AddHandler Img.DragOver, AddressOf DoDragDropEffectCtrl
            AddHandler Img.MouseDown, AddressOf DoMouseDownCtrl
            FlowCtrls.Controls.Add(Img)
        Next

        Me.TableMain.HorizontalScroll.Visible = False
        Me.MRecordSate = Engine.UI.RecordsState.Any
    End Sub

    ''' <summary>
    ''' Turns a drop point into a cell, then creates the matching panel inside a DesignContainer and
    ''' places it there. Drops that carry anything other than a PictureBox are ignored.
    ''' </summary>
    Private Sub AgregarControl(ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(PictureBox)) Then
            ' The drag coordinates are screen based. They are made client relative, then shifted
            ' by the negated AutoScrollPosition, which is zero or negative, to reach content
            ' coordinates. Example: scrolled down 150 pixels, AutoScrollPosition.Y is -150, so a
            ' client Y of 40 becomes 190.
            Dim Pos As Point = Me.TableMain.PointToClient(New Point(e.X, e.Y))
            Pos.Offset(-Me.TableMain.AutoScrollPosition.X, -Me.TableMain.AutoScrollPosition.Y)
            Dim Accum As Integer = 0
            Dim AccumRow As Integer = 0
            Dim Col As Integer = 0
            Dim Row As Integer = 0
            Dim Obj As Object = Nothing
            Dim CellObj As Object = Nothing

            ' Col becomes the index of the first column whose running right edge passes X.
            ' Example: widths 200, 200, 200 and X = 450 give edges 200 and 400 (Col 2), then 600 >
            ' 450 stops at Col = 2. An X past every column leaves Col equal to the column count.
            ' Rows work the same way with heights.
            For Each w As Integer In Me.TableMain.GetColumnWidths()
                Accum += w

                If (Pos.X < Accum) Then
                    Exit For
                End If

                Col += 1
            Next

            For Each h As Integer In Me.TableMain.GetRowHeights()
                AccumRow += h

                If (Pos.Y < AccumRow) Then
                    Exit For
                End If
                Row += 1
            Next

            Dim Img As PictureBox = e.Data.GetData(GetType(PictureBox))
            Dim Dsgn As New DesignContainer
            Dsgn.Table = Me.TableMain
            Dsgn.Dock = DockStyle.Fill

            ' The type test is exact, so a subclass instance in Tag matches no branch. In that
            ' case CellObj and Obj stay Nothing. The members below are late bound because CellObj
            ' and Obj are declared As Object.
            If Img.Tag.GetType() Is GetType(CtrlMgrGraphic) Then
                CellObj = New CtrlMgrGraphic

                ' Every new panel gets fresh, empty options and layout sources. Its BorrarControl
                ' event is routed to this form so the panel can ask to be removed from its own
                ' cell.
                CellObj.OptionsSource = New CtrlMgrGraphic.DataOptionsSource
                Obj = New CtrlMgrGraphic.DataLayoutSource
                AddHandler CType(CellObj, CtrlMgrGraphic).BorrarControl, AddressOf BorrarControl
            ElseIf Img.Tag.GetType() Is GetType(CtrlMgrGrid) Then
                CellObj = New CtrlMgrGrid
                CellObj.OptionsSource = New CtrlMgrGrid.DataOptionsSource
                Obj = New CtrlMgrGrid.DataLayoutSource
                AddHandler CType(CellObj, CtrlMgrGrid).BorrarControl, AddressOf BorrarControl
            ElseIf Img.Tag.GetType() Is GetType(CtrlMgrReportService) Then
                CellObj = New CtrlMgrReportService
                CellObj.OptionsSource = New CtrlMgrReportService.DataOptionsSource
                Obj = New CtrlMgrReportService.DataLayoutSource
                AddHandler CType(CellObj, CtrlMgrReportService).BorrarControl, AddressOf BorrarControl
            End If

            ' Spans start at zero. GuardarConfig later rewrites the layout source from the cell
            ' and spans the panel really has in the table, so these values matter only until the
            ' save.
            Obj.Row = Row
            Obj.Col = Col
            Obj.RowSpan = 0
            Obj.ColSpan = 0

            CellObj.LayoutSource = Obj
            CellObj.Dock = DockStyle.Fill
            ' The suffix is the number of cells already occupied, so with two panels placed the
            ' new one gets the icon name followed by 2.
            CellObj.Name = Img.Name & Me.TableMain.Controls.Count
            CellObj.EstadoDiseño = True

            Dsgn.PnlContainer.Controls.Add(CellObj)
            Dsgn.Name = "Ctrl" & Col & Row

            ' The wrapper is placed only when MostrarConfiguracion returns True. Otherwise the new
            ' panel and its wrapper never reach the table and the state stays as it was.
            If CellObj.MostrarConfiguracion Then
                Me.TableMain.Controls.Add(Dsgn, Col, Row)
                CheckCountControls()

                ' Deleted, or Any with a loaded configuration, becomes Modified. Because the first
                ' test already takes Deleted, the second branch fires only for Any with MIDConfig
                ' = -1, which becomes Added. A state that is already Added or Modified is left
                ' unchanged.
                If Me.MRecordSate = Engine.UI.RecordsState.Deleted OrElse _
                (Me.MRecordSate = Engine.UI.RecordsState.Any AndAlso Me.MIDConfig > 0 AndAlso Me.MIDConfig <> -1) Then
                    Me.MRecordSate = Engine.UI.RecordsState.Modified
                ElseIf (Me.MRecordSate = Engine.UI.RecordsState.Deleted OrElse (Me.MRecordSate = Engine.UI.RecordsState.Any AndAlso Me.MIDConfig = -1)) Then
                    Me.MRecordSate = Engine.UI.RecordsState.Added
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Establece el orden de las columnas y redimensiona de manera automática las columnas
    ''' </summary>
    Private Sub SetColumnAndRows(ByVal columnsCount As Integer, ByVal rowCount As Integer)
        ' Snapshots every control, rebuilds the grid at the new size, and puts back only the
        ' controls whose top-left cell still fits. Example: going from 5 to 3 columns, a control
        ' at column 4 is left out, and one at column 1 with span 3 has 1 + 3 = 4 > 3, so its span
        ' is cut to 2.
        Dim Table As New Dictionary(Of Control, TableInfo)

        ' AutoScroll and layout are paused while the styles are swapped, so the table is not laid
        ' out against a half-built grid. Both are restored at the end.
        Me.TableMain.AutoScroll = False
        Me.TableMain.SuspendLayout()
        For Each Ctrl As Control In Me.TableMain.Controls
            Table.Add(Ctrl, New TableInfo( _
              Me.TableMain.GetColumn(Ctrl), _
              Me.TableMain.GetRow(Ctrl), _
              Me.TableMain.GetColumnSpan(Ctrl), _
              Me.TableMain.GetRowSpan(Ctrl)))
        Next
        Me.TableMain.Controls.Clear()
        Me.TableMain.ColumnStyles.Clear()
        Me.TableMain.RowStyles.Clear()
        Me.TableMain.ColumnCount = columnsCount
        Me.TableMain.RowCount = rowCount
        For I As Integer = 0 To columnsCount - 1
            ' Columns share the width equally in percent: 3 columns get 100 / 3 ≈ 33.3 each. Rows
            ' are a fixed 100 pixels, so more rows than fit turns on vertical scrolling.
            Me.TableMain.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CSng(100 / columnsCount)))
        Next
        For i As Integer = 0 To rowCount - 1
            Me.TableMain.RowStyles.Add(New RowStyle(SizeType.Absolute, 100))
        Next

        For Each Ctrl As Control In Table.Keys
            Dim Info As TableInfo = Table(Ctrl)
            If Info.Column < columnsCount AndAlso Info.Row < rowCount Then
                If (Info.Column + Info.ColumnSpan) > columnsCount Then
                    Info.ColumnSpan = columnsCount - Info.Column
                End If
                If (Info.Row + Info.RowSpan) > rowCount Then
                    Info.RowSpan = rowCount - Info.Row
                End If
                Me.TableMain.Controls.Add(Ctrl, Info.Column, Info.Row)
                Me.TableMain.SetColumnSpan(Ctrl, Info.ColumnSpan)
                Me.TableMain.SetRowSpan(Ctrl, Info.RowSpan)
            End If
        Next

        Me.TableMain.ResumeLayout()
        Me.TableMain.AutoScroll = True
    End Sub


    ''' <summary>
    ''' Copies a panel's type, cell and spans into a component row and serialises its options. The
    ''' options become a string of tag pairs with no root element and no escaping, and
    ''' AccionCargarConfig later hands that string to GetOptionsSource. Only the three exact panel
    ''' types are handled; any other control leaves the row unfilled.
    ''' </summary>
    Private Sub GrabarDatosComponentes(ByVal Dr As DataRow, ByVal Ctrl As Object)

        If Ctrl.GetType() Is GetType(CtrlMgrGrid) Then
            Dr("IDTipoControl") = Business.BusinessEnum.enumTipoControlCuadroMando.TipoGrid
            Dr("Col") = CType(Ctrl, CtrlMgrGrid).LayoutSource.Col
            Dr("Row") = CType(Ctrl, CtrlMgrGrid).LayoutSource.Row
            Dr("ColSpan") = CType(Ctrl, CtrlMgrGrid).LayoutSource.ColSpan
            Dr("RowSpan") = CType(Ctrl, CtrlMgrGrid).LayoutSource.RowSpan
            Dim Source As CtrlMgrGrid.DataOptionsSource = CType(Ctrl, CtrlMgrGrid).OptionsSource
            Dim StrOptions As String = String.Empty

            ' Grid options are written in this order: IDGrafico, then Entidad and AreaGrafico when
            ' present, then Field1..FieldN. Example with two fields:
            ' <IDGrafico>…</IDGrafico><Field1>a</Field1><Field2>b</Field2>.
            StrOptions = StrOptions & "<IDGrafico>" & CStr(Source.IDGrafico) & "</IDGrafico>"
            If Engine.Global.Length(Source.Entidad) > 0 Then
                StrOptions = StrOptions & "<Entidad>" & Source.Entidad & "</Entidad>"
            End If
            ' The area is left out when its length is zero or it equals -1, the form's marker for
            ' no area.
            If Engine.Global.Length(Source.Area) > 0 AndAlso Source.Area <> -1 Then
                StrOptions = StrOptions & "<AreaGrafico>" & CStr(Source.Area) & "</AreaGrafico>"
            End If

            Dim I As Integer = 1
            For Each Prop As String In Source.StrCampos
                StrOptions = StrOptions & "<Field" & I & ">" & Prop & "</Field" & I & ">"
                I = I + 1
            Next
            'Asigno para guardar los Ordenaciones
            I = 1
            If Not Source.CamposOrders Is Nothing AndAlso Source.CamposOrders.Length > 0 Then
                For Each ob As CtrlMgrGrid.DataOrdersSource In Source.CamposOrders
                    StrOptions = StrOptions & "<Order" & I & ">" & ob.Campo & "</Order" & I & ">"
                    StrOptions = StrOptions & "<TypeOrder" & I & ">" & CStr(ob.TipoOrder) & "</TypeOrder" & I & ">"
                    I = I + 1
                Next
            End If
            Dr("Options") = StrOptions

        ElseIf Ctrl.GetType() Is GetType(CtrlMgrGraphic) Then
            Dr("IDTipoControl") = Business.BusinessEnum.enumTipoControlCuadroMando.TipoGrafico
            Dr("Col") = CType(Ctrl, CtrlMgrGraphic).LayoutSource.Col
            Dr("Row") = CType(Ctrl, CtrlMgrGraphic).LayoutSource.Row
            Dr("ColSpan") = CType(Ctrl, CtrlMgrGraphic).LayoutSource.ColSpan
            Dr("RowSpan") = CType(Ctrl, CtrlMgrGraphic).LayoutSource.RowSpan
            Dim Source As CtrlMgrGraphic.DataOptionsSource = CType(Ctrl, CtrlMgrGraphic).OptionsSource
            Dim StrOptions As String = String.Empty


            ' Chart options put the optional Entidad first, then IDGrafico and an optional
            ' AreaGrafico. After those, the chart type, style, unit, the three display flags and
            ' the filter field and value are always written.
            If Engine.Global.Length(Source.GrpInfo.Entidad) > 0 Then
                StrOptions = StrOptions & "<Entidad>" & Source.GrpInfo.Entidad & "</Entidad>"
            End If

            StrOptions = StrOptions & "<IDGrafico>" & CStr(Source.GrpInfo.IDGrafico) & "</IDGrafico>"
            If Engine.Global.Length(Source.GrpInfo.TipoAreaGrafico) > 0 AndAlso Source.GrpInfo.TipoAreaGrafico <> -1 Then
                StrOptions = StrOptions & "<AreaGrafico>" & CStr(Source.GrpInfo.TipoAreaGrafico) & "</AreaGrafico>"
            End If
            StrOptions = StrOptions & "<TipoGrafico>" & CStr(Source.GrpInfo.TipoGrafico) & "</TipoGrafico>"
            StrOptions = StrOptions & "<EstiloGrafico>" & Source.GrpInfo.EstiloGrafico & "</EstiloGrafico>"
            StrOptions = StrOptions & "<UDMedida>" & Source.GrpInfo.UDMedida & "</UDMedida>"
            StrOptions = StrOptions & "<Ver3D>" & Source.GrpInfo.FilterOptions.Ver3D & "</Ver3D>"
            StrOptions = StrOptions & "<VerLeyenda>" & Source.GrpInfo.FilterOptions.VerLeyenda & "</VerLeyenda>"
            StrOptions = StrOptions & "<VerResultados>" & Source.GrpInfo.FilterOptions.VerResultados & "</VerResultados>"
            StrOptions = StrOptions & "<CampoFiltro>" & Source.GrpInfo.FilterOptions.CamposEntidad & "</CampoFiltro>"
            StrOptions = StrOptions & "<CampoValorFiltro>" & Source.GrpInfo.FilterOptions.ValorCamposEntidad & "</CampoValorFiltro>"

            Dr("Options") = StrOptions

        ElseIf Ctrl.GetType() Is GetType(CtrlMgrReportService) Then
            Dr("IDTipoControl") = Business.BusinessEnum.enumTipoControlCuadroMando.TipoReportService
            Dr("Col") = CType(Ctrl, CtrlMgrReportService).LayoutSource.Col
            Dr("Row") = CType(Ctrl, CtrlMgrReportService).LayoutSource.Row
            Dr("ColSpan") = CType(Ctrl, CtrlMgrReportService).LayoutSource.ColSpan
            Dr("RowSpan") = CType(Ctrl, CtrlMgrReportService).LayoutSource.RowSpan
            Dim Source As CtrlMgrReportService.DataOptionsSource = CType(Ctrl, CtrlMgrReportService).OptionsSource
            Dim StrOptions As String = String.Empty

            ' A report-service panel stores nothing but its URL.
            StrOptions = StrOptions & "<URL>" & Source.URL & "</URL>"

            Dr("Options") = StrOptions
        End If
    End Sub


    Private Sub DoDragDropEffectCtrl(ByVal sender As Object, ByVal e As DragEventArgs)
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Only the left button starts a drag. All effects are offered, and the targets accept it as
    ''' Copy.
    ''' </summary>
    Private Sub DoMouseDownCtrl(ByVal sender As Object, ByVal e As MouseEventArgs)
        If (e.Button = MouseButtons.Left) Then
            DirectCast(sender, PictureBox).DoDragDrop(sender, DragDropEffects.All)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the table in place. With CmdConfig unchecked, each control returns to its own cell
    ''' with the design flag set. With CmdConfig checked, each control is replaced by a new
    ''' DesignContainer whose Content is that control's first child, placed in the same cell and
    ''' spans.
    ''' </summary>
    Private Sub RefrescarControles()

        If Not Me.CmdConfig.IsChecked Then
            Dim Table As New Dictionary(Of Control, TableInfo)

            Me.TableMain.SuspendLayout()
            For Each Ctrl As Control In Me.TableMain.Controls
                Table.Add(Ctrl, New TableInfo( _
                  Me.TableMain.GetColumn(Ctrl), _
                  Me.TableMain.GetRow(Ctrl), _
                  Me.TableMain.GetColumnSpan(Ctrl), _
                  Me.TableMain.GetRowSpan(Ctrl)))
            Next
            Me.TableMain.Controls.Clear()

            For Each Ctrl As Control In Table.Keys
                Dim Info As TableInfo = Table(Ctrl)

                ' The design flag is set on the table control itself, and only when that control
                ' is one of the three panel types.
                If Ctrl.GetType() Is GetType(CtrlMgrGraphic) Then
                    CType(Ctrl, CtrlMgrGraphic).EstadoDiseño = True
                ElseIf Ctrl.GetType() Is GetType(CtrlMgrGrid) Then
                    CType(Ctrl, CtrlMgrGrid).EstadoDiseño = True
                ElseIf Ctrl.GetType() Is GetType(CtrlMgrReportService) Then
                    CType(Ctrl, CtrlMgrReportService).EstadoDiseño = True
                End If

                Me.TableMain.Controls.Add(Ctrl, Info.Column, Info.Row)
                Me.TableMain.SetColumnSpan(Ctrl, Info.ColumnSpan)
                Me.TableMain.SetRowSpan(Ctrl, Info.RowSpan)
            Next

            Me.TableMain.ResumeLayout()
        ElseIf Me.CmdConfig.IsChecked Then
            Dim Table As New Dictionary(Of Control, TableInfo)

            Me.TableMain.SuspendLayout()
            For Each Ctrl As Control In Me.TableMain.Controls
                Table.Add(Ctrl, New TableInfo( _
                  Me.TableMain.GetColumn(Ctrl), _
                  Me.TableMain.GetRow(Ctrl), _
                  Me.TableMain.GetColumnSpan(Ctrl), _
                  Me.TableMain.GetRowSpan(Ctrl)))
            Next
            Me.TableMain.Controls.Clear()

            For Each Ctrl As Control In Table.Keys
                Dim Info As TableInfo = Table(Ctrl)
                Dim Dsgn As New DesignContainer

                Dsgn.Table = Me.TableMain
                Dsgn.Size = Ctrl.Size
                Dsgn.Dock = DockStyle.Fill
                ' Content takes the first child of the current table control, not the control
                ' itself as in DiseñarForm.
                Dsgn.Content = Ctrl.Controls(0)

                If Ctrl.GetType() Is GetType(CtrlMgrGraphic) Then
                    CType(Ctrl, CtrlMgrGraphic).EstadoDiseño = True
                ElseIf Ctrl.GetType() Is GetType(CtrlMgrGrid) Then
                    CType(Ctrl, CtrlMgrGrid).EstadoDiseño = True
                ElseIf Ctrl.GetType() Is GetType(CtrlMgrReportService) Then
                    CType(Ctrl, CtrlMgrReportService).EstadoDiseño = True
                End If

                Me.TableMain.Controls.Add(Dsgn, Info.Column, Info.Row)
                Me.TableMain.SetColumnSpan(Dsgn, Info.ColumnSpan)
                Me.TableMain.SetRowSpan(Dsgn, Info.RowSpan)
            Next

            Me.TableMain.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Clear and refresh are offered only while at least one cell is occupied. The callers run this
    ''' after every change that can alter the control count.
    ''' </summary>
    Private Sub CheckCountControls()
        If Me.TableMain.Controls.Count = 0 Then
            Me.BtnClearControls.Enabled = False
            Me.BtnRefrescar.Enabled = False
        Else
            Me.BtnClearControls.Enabled = True
            Me.BtnRefrescar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Removes every control from the table without disposing it, unlike DisposeControls.
    ''' </summary>
    Private Sub ClearControls()
        Me.TableMain.SuspendLayout()
        Me.TableMain.Controls.Clear()
        Me.TableMain.ResumeLayout()
    End Sub

    ''' <summary>Clears the table and disposes the controls it held.</summary>
    Private Sub DisposeControls()
        ' The controls are copied out first because disposing them while walking
        ' TableMain.Controls would change the collection under the loop. With no controls the
        ' array bound is -1, so the array is empty and nothing is disposed.
        Dim CtrlsAnteriores(Me.TableMain.Controls.Count - 1) As Control
        Me.TableMain.Controls.CopyTo(CtrlsAnteriores, 0)
        Me.TableMain.Controls.Clear()
        For Each CtrlAnterior As Control In CtrlsAnteriores
            CtrlAnterior.Dispose()
        Next
    End Sub
    
    ''' <summary>
    ''' Handler for a panel's BorrarControl event, given that panel's cell. It removes whatever sits
    ''' in that cell, which in design mode is the DesignContainer wrapper, so it expects a control
    ''' to be there.
    ''' </summary>
    Public Sub BorrarControl(ByVal Col As Integer, ByVal Row As Integer)
        Dim CtrlBorrado As Control = Me.TableMain.GetControlFromPosition(Col, Row)
        Me.TableMain.Controls.RemoveAt(Me.TableMain.Controls.GetChildIndex(CtrlBorrado))
        ' Dispose is queued with BeginInvoke so it runs after the current message is done. This
        ' keeps the control alive while the panel that raised the event is still running its own
        ' code.
        Me.BeginInvoke(New MethodInvoker(AddressOf CtrlBorrado.Dispose))
        ' Removal marks an unchanged or just-saved configuration as Modified. An Added
        ' configuration stays Added.
        If (Me.MRecordSate = Engine.UI.RecordsState.Any OrElse Me.MRecordSate = Engine.UI.RecordsState.Deleted) Then
            Me.MRecordSate = Engine.UI.RecordsState.Modified
        End If
        CheckCountControls()
    End Sub
#End Region

#Region "Opciones del Menu"
    ''' <summary>
    ''' Starts a blank configuration: state Added, no IDConfig, a cleared name and table, and a 5 x
    ''' 5 grid, then goes straight into design mode. The explicit SetColumnAndRows still rebuilds
    ''' the grid when the counters were already 5, because ValueChanged does not fire for an
    ''' unchanged value.
    ''' </summary>
    Private Sub AñadirConfig()
        Me.MRecordSate = Engine.UI.RecordsState.Added
        Me.MIDConfig = -1
        Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdTextConfig.ControlValue = Nothing
        Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.TableMain.Controls.Clear()

        Me.NumCols.Value = 5
        Me.NumRows.Value = 5
        Me.SetColumnAndRows(Convert.ToInt32(Me.NumCols.Value), Convert.ToInt32(Me.NumRows.Value))
        Me.CheckCountControls()

        ' The click handler is called directly to enter design mode. DiseñarForm finds the table
        ' empty and keeps the state at Added.
        Me.CmdConfig_Click(Me, New CommandBars.CommandEventArgs(Me.CmdConfig))
    End Sub

    ''' <summary>
    ''' After confirmation, this deletes the loaded configuration's component rows and then its
    ''' header row, and then reloads the area's list, which also disposes the panels. It reads
    ''' DrConfig(0), so a configuration must have been loaded.
    ''' </summary>
    Private Sub BorrarConfig()
        If ExpertisApp.GenerateMessage("¿Desea borrar la Configuración Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim Comp As New Business.General.CuadroMandoComponentes
            Comp.Delete(Me.MDtComponentes)
            Dim CabConf As New Business.General.CuadroMando
            ' The header row is copied into a one-row clone of its table. AcceptChanges marks the
            ' copy Unchanged, so the clone holds the row as stored data rather than as a new row.
            Dim DtConfig As DataTable = Me.DrConfig(0).Table.Clone
            DtConfig.Rows.Add(Me.DrConfig(0).ItemArray)
            DtConfig.AcceptChanges()
            CabConf.Delete(DtConfig)
            LoadConfigs()
            Me.MRecordSate = Engine.UI.RecordsState.Deleted
            Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.CmdTextConfig.ControlValue = Nothing
            Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub


    ''' <summary>
    ''' Saves only after confirmation, a non-empty name, a chosen area and at least one placed
    ''' control. Each failed check shows its message and changes nothing. On success the panels
    ''' leave their wrappers, get layout sources from their real cells, and are written as a new or
    ''' an updated configuration.
    ''' </summary>
    Private Sub GuardarConfig()
        If ExpertisApp.GenerateMessage("¿Desea Guardar la Configuración Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Engine.Global.Length(Me.CmdTextConfig.ControlValue) > 0 Then
                If Engine.Global.Length(Me.MIDArea) > 0 AndAlso _
                Me.MIDArea <> -1 Then
                    If Me.TableMain.Controls.Count > 0 Then
                        Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
                        Dim Table As New Dictionary(Of Control, TableInfo)

                        ' The table is hidden and its layout paused until the panels are back in
                        ' place. The matching ResumeLayout comes after the database writes, at the
                        ' end of the success path.
                        Me.TableMain.Visible = False
                        Me.TableMain.SuspendLayout()

                        'Para manejar las columnas
                        For Each Ctrl As Control In Me.TableMain.Controls
                            Table.Add(Ctrl, New TableInfo( _
                              Me.TableMain.GetColumn(Ctrl), _
                              Me.TableMain.GetRow(Ctrl), _
                              Me.TableMain.GetColumnSpan(Ctrl), _
                              Me.TableMain.GetRowSpan(Ctrl)))
                        Next

                        Me.TableMain.Controls.Clear()
                        For Each Ctrl As Control In Table.Keys
                            Dim Info As TableInfo = Table(Ctrl)
                            ' This expects every table control to be a DesignContainer, which
                            ' holds while design mode is active.
                            Dim Dsgn As DesignContainer = TryCast(Ctrl, DesignContainer)
                            Dim SubCtrl As Control = Dsgn.Content
                            Dim ctrlTemp As CtrlMgrGraphic
                            Dim ctrlTempG As CtrlMgrGrid
                            Dim ctrlTempR As CtrlMgrReportService

                            ' Content is cleared so the wrapper no longer refers to the panel
                            ' before the panel goes straight into the table in the wrapper's
                            ' place.
                            Dsgn.Content = Nothing

                            If SubCtrl.GetType Is GetType(CtrlMgrGraphic) Then
                                ctrlTemp = CType(SubCtrl, CtrlMgrGraphic)
                                ctrlTemp.EstadoDiseño = False
                                Dim Obj As New CtrlMgrGraphic.DataLayoutSource
                                Obj.ColSpan = Info.ColumnSpan
                                Obj.RowSpan = Info.RowSpan
                                Obj.Col = Info.Column
                                Obj.Row = Info.Row
                                ctrlTemp.LayoutSource = Obj
                                ' A panel whose UpdateForm is True marks a configuration that is
                                ' not new as Modified. This lets panel-level edits reach the
                                ' Modified save path.
                                If Me.MRecordSate <> Engine.UI.RecordsState.Added AndAlso ctrlTemp.UpdateForm Then
                                    Me.MRecordSate = Engine.UI.RecordsState.Modified
                                End If

                            ElseIf SubCtrl.GetType Is GetType(CtrlMgrGrid) Then
                                ctrlTempG = CType(SubCtrl, CtrlMgrGrid)
                                ctrlTempG.EstadoDiseño = False
                                Dim Obj As New CtrlMgrGrid.DataLayoutSource
                                Obj.ColSpan = Info.ColumnSpan
                                Obj.RowSpan = Info.RowSpan
                                Obj.Col = Info.Column
                                Obj.Row = Info.Row
                                ctrlTempG.LayoutSource = Obj
                                If Me.MRecordSate <> Engine.UI.RecordsState.Added AndAlso ctrlTempG.UpdateForm Then
                                    Me.MRecordSate = Engine.UI.RecordsState.Modified
                                End If

                            ElseIf SubCtrl.GetType Is GetType(CtrlMgrReportService) Then
                                ctrlTempR = CType(SubCtrl, CtrlMgrReportService)
                                ctrlTempR.EstadoDiseño = False
                                Dim Obj As New CtrlMgrReportService.DataLayoutSource
                                Obj.ColSpan = Info.ColumnSpan
                                Obj.RowSpan = Info.RowSpan
                                Obj.Col = Info.Column
                                Obj.Row = Info.Row
                                ctrlTempR.LayoutSource = Obj
                                If Me.MRecordSate <> Engine.UI.RecordsState.Added AndAlso ctrlTempR.UpdateForm Then
                                    Me.MRecordSate = Engine.UI.RecordsState.Modified
                                End If

                            End If
                            Me.TableMain.Controls.Add(SubCtrl, Info.Column, Info.Row)
                            Me.TableMain.SetColumnSpan(SubCtrl, Info.ColumnSpan)
                            Me.TableMain.SetRowSpan(SubCtrl, Info.RowSpan)
                        Next

                        'Si es nuevo
                        If Me.MRecordSate = Engine.UI.RecordsState.Added Then
                            Dim CabConf As New Business.General.CuadroMando
                            Dim Comp As New Business.General.CuadroMandoComponentes

                            If Me.MDtConfigs Is Nothing Then
                                Me.MDtConfigs = CabConf.AddNew()
                            End If

                            Dim drConf As DataRow = Me.MDtConfigs.NewRow()
                            drConf.ItemArray = CabConf.AddNewForm.Rows(0).ItemArray
                            drConf("DescConfig") = Me.CmdTextConfig.ControlValue
                            drConf("TipoAreaGrafico") = Me.MIDArea
                            drConf("Cols") = Me.NumCols.Value
                            drConf("Rows") = Me.NumRows.Value
                            Me.MDtConfigs.Rows.Add(drConf)
                            ' MDtConfigs is replaced with the table that Update returns. The
                            ' component rows below still read IDConfig from drConf.
                            Me.MDtConfigs = CabConf.Update(Me.MDtConfigs)

                            If Me.MDtComponentes Is Nothing Then
                                Me.MDtComponentes = Comp.AddNew()
                            End If
                            ' By now the table holds the bare panels, so GrabarDatosComponentes
                            ' sees the panel types rather than wrappers.
                            For Each Ctrl As Control In Me.TableMain.Controls
                                Dim drComp As DataRow = Me.MDtComponentes.NewRow()

                                drComp("IDConfig") = drConf("IDConfig")
                                Me.GrabarDatosComponentes(drComp, Ctrl)
                                Me.MDtComponentes.Rows.Add(drComp)
                            Next

                            Me.MDtComponentes = Comp.Update(Me.MDtComponentes)
                            ' LoadConfigs rebuilds the menu and disposes the panels just saved.
                            ' The entry with the new IDConfig is then loaded again, so the visible
                            ' panels are rebuilt from the stored rows. If no entry matches, the
                            ' table is left empty.
                            Me.LoadConfigs()
                            Me.MIDConfig = CType(drConf("IDConfig"), Integer)
                            For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdListConfig.Commands
                                If cmd.Tag = Me.MIDConfig Then
                                    Me.AccionCargarConfig(cmd, New CommandBars.CommandEventArgs(cmd))
                                    Exit For
                                End If
                            Next
                        ElseIf Me.MRecordSate = Engine.UI.RecordsState.Modified AndAlso Me.DrConfig.Length > 0 Then
                            Dim CabConf As New Business.General.CuadroMando
                            Dim Comp As New Business.General.CuadroMandoComponentes

                            Me.DrConfig(0)("DescConfig") = Me.CmdTextConfig.ControlValue
                            Me.DrConfig(0)("TipoAreaGrafico") = Me.MIDArea
                            Me.DrConfig(0)("Cols") = Me.NumCols.Value
                            Me.DrConfig(0)("Rows") = Me.NumRows.Value
                            CabConf.Update(Me.MDtConfigs)

                            Comp.Delete(Me.MDtComponentes)

                            For Each Ctrl As Control In Me.TableMain.Controls
                                Dim Dr As DataRow = Me.MDtComponentes.NewRow()

                                Dr("IDConfig") = Me.DrConfig(0)("IDConfig")
                                Me.GrabarDatosComponentes(Dr, Ctrl)
                                Me.MDtComponentes.Rows.Add(Dr)
                            Next
                            
                            Me.MDtComponentes = Comp.Update(Me.MDtComponentes)
                            Me.CmdListConfig.Commands.Clear()
                            Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                            LoadConfigs()
                            Me.MIDConfig = CType(Me.DrConfig(0)("IDConfig"), Integer)
                            For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdListConfig.Commands
                                If cmd.Tag = Me.MIDConfig Then
                                    Me.AccionCargarConfig(cmd, New CommandBars.CommandEventArgs(cmd))
                                    Exit For
                                End If
                            Next
                        End If
                        ' This runs after either path. If the state was neither Added nor Modified
                        ' with a loaded header, nothing was written, but the panels have still
                        ' been unwrapped and the form leaves design mode. Deleted then marks that
                        ' nothing is pending.
                        Me.MRecordSate = Engine.UI.RecordsState.Deleted
                        Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Me.FrmDesign.Visible = False
                        Me.CmdConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                        Me.CmdTextConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdGuardarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdCancelarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdParam.Visible = Janus.Windows.UI.InheritableBoolean.False
                        Me.TableMain.Visible = True
                        Me.TableMain.ResumeLayout()
                    Else
                        ExpertisApp.GenerateMessage("Debe agregar algún control para guardar una configuración.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    ExpertisApp.GenerateMessage("Debe Seleccionar un Área para la configuración del cuadro de mando.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ExpertisApp.GenerateMessage("Debe de introducir un nombre para la Configuración que desea salvar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards design changes after confirmation. With a loaded configuration, the checked menu
    ''' entry is reloaded from the database. Otherwise the table and name are cleared, and the
    ''' configuration list is either unchecked and kept (area chosen) or emptied and disabled (no
    ''' area).
    ''' </summary>
    Private Sub CancelarConfig()
        If ExpertisApp.GenerateMessage("¿Desea cancelar los cambios pendientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.TableMain.Visible = False
            Me.TableMain.SuspendLayout()

            If Engine.Global.Length(Me.MIDConfig) > 0 AndAlso Me.MIDConfig <> -1 Then
                Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.TableMain.Controls.Clear()
                For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdListConfig.Commands
                    If cmd.IsChecked Then
                        ' CmdListConfig is passed as sender, but AccionCargarConfig reads only
                        ' e.Command, here the checked entry.
                        Me.AccionCargarConfig(Me.CmdListConfig, New CommandBars.CommandEventArgs(cmd))
                        Exit For
                    End If
                Next
            Else
                Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.CmdTextConfig.ControlValue = Nothing
                Me.TableMain.Controls.Clear()
                If Engine.Global.Length(Me.MIDArea) > 0 AndAlso Me.MIDArea <> -1 Then
                    For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdListConfig.Commands
                        cmd.IsChecked = False
                    Next
                    Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Me.CmdListConfig.Commands.Clear()
                    Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If

            Me.MRecordSate = Engine.UI.RecordsState.Deleted
            Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
            Me.FrmDesign.Visible = False
            Me.CmdConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Me.CmdGuardarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.CmdCancelarConfig.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.CmdTextConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.CmdParam.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.TableMain.ResumeLayout()
            Me.TableMain.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Enters design mode: the toolbar switches to save, cancel and parameters, the counters take
    ''' the table's size, and each panel is wrapped in a DesignContainer whose Content is the panel
    ''' itself. Panels keep their cell and spans through the swap.
    ''' </summary>
    Private Sub DiseñarForm()
        Dim Table As New Dictionary(Of Control, TableInfo)

        Me.TableMain.SuspendLayout()
        Me.TableMain.Visible = False

        Me.FrmFiltrosGraficos.Visible = False

        Me.FrmDesign.Visible = True
        Me.CmdConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdGuardarConfig.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CmdCancelarConfig.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdAreas.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdParam.Visible = Janus.Windows.UI.InheritableBoolean.True
        Me.CmdTextConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
        ' MBlnCambiandoConfig is False here, so if a counter value changes, its ValueChanged
        ' handler rebuilds the grid with the current counter values before the wrapping starts.
        Me.NumCols.Value = Me.TableMain.ColumnCount
        Me.NumRows.Value = Me.TableMain.RowStyles.Count

        For Each Ctrl As Control In Me.TableMain.Controls
            Table.Add(Ctrl, New TableInfo( _
                Me.TableMain.GetColumn(Ctrl), _
                Me.TableMain.GetRow(Ctrl), _
                Me.TableMain.GetColumnSpan(Ctrl), _
                Me.TableMain.GetRowSpan(Ctrl)))
        Next

        Me.TableMain.Controls.Clear()

        For Each Ctrl As Control In Table.Keys
            Dim Info As TableInfo = Table(Ctrl)

            Dim Dsgn As New DesignContainer
            Dsgn.Table = Me.TableMain
            Dsgn.Size = Ctrl.Size
            Dsgn.Dock = DockStyle.Fill
            Dsgn.Content = Ctrl

            If Ctrl.GetType() Is GetType(CtrlMgrGraphic) Then
                CType(Ctrl, CtrlMgrGraphic).EstadoDiseño = True
            ElseIf Ctrl.GetType() Is GetType(CtrlMgrGrid) Then
                CType(Ctrl, CtrlMgrGrid).EstadoDiseño = True
            ElseIf Ctrl.GetType() Is GetType(CtrlMgrReportService) Then
                CType(Ctrl, CtrlMgrReportService).EstadoDiseño = True
            End If
            Me.TableMain.Controls.Add(Dsgn, Info.Column, Info.Row)
            Me.TableMain.SetColumnSpan(Dsgn, Info.ColumnSpan)
            Me.TableMain.SetRowSpan(Dsgn, Info.RowSpan)
        Next

        Me.TableMain.ResumeLayout()
        Me.TableMain.Visible = True

        Select Case Me.ChkVerLineas.Checked
            Case True
                Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.Single
            Case Else
                Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        End Select

        ' An unchanged or just-saved configuration that has panels becomes Modified on entering
        ' design. An empty table always becomes Added, which is how AñadirConfig ends up in the
        ' new-configuration save path.
        If Me.MRecordSate = Engine.UI.RecordsState.Deleted OrElse Me.MRecordSate = Engine.UI.RecordsState.Any Then
            If Me.TableMain.Controls.Count > 0 Then
                Me.MRecordSate = Engine.UI.RecordsState.Modified
            End If
        End If

        If Me.TableMain.Controls.Count = 0 Then
            Me.MRecordSate = Engine.UI.RecordsState.Added
        End If

        CheckCountControls()
    End Sub
#End Region

#Region "Opciones de Areas"
    ''' <summary>
    ''' Adds one check command per value of enumTipoAreaGrafico. The command's Tag holds the value,
    ''' which becomes MIDArea when the command is clicked. LoadFormAlias searches these commands, so
    ''' this must run before it.
    ''' </summary>
    Private Sub LoadAreas()
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand
        Dim enumAreas As DataView = Engine.UI.EnumData.EnumView("enumTipoAreaGrafico")

        For Each RowEnum As DataRowView In enumAreas
            cmd = New Janus.Windows.UI.CommandBars.UICommand("Area" & CInt(RowEnum("Value")))
            cmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
            cmd.IsChecked = False
            cmd.Text = CStr(RowEnum("Text"))
            cmd.Icon = ExpertisApp.GetIcon("xArea")
            cmd.Tag = RowEnum("Value")
            AddHandler cmd.Click, AddressOf AccionCargarArea
            Me.CmdAreas.Commands.Add(cmd)
        Next
    End Sub


    ''' <summary>
    ''' Runs only with an area chosen, so the first call during Load does nothing while MIDArea is
    ''' still -1. It fetches the area's headers, drops the current configuration, disposes the
    ''' panels, resets the grid to 5 x 5, and builds one check entry per header.
    ''' </summary>
    Private Sub LoadConfigs()
        If Engine.Global.Length(Me.MIDArea) > 0 AndAlso Me.MIDArea <> -1 Then
            ' The flag keeps the name box and counter handlers from reacting while this code
            ' resets them. Without it, the counter changes would trigger extra grid rebuilds and
            ' the name reset could mark the state Modified.
            MBlnCambiandoConfig = True
            Dim CabConf As New Business.General.CuadroMando
            Me.MDtConfigs = CabConf.Filter(New Engine.FilterItem("TipoAreaGrafico", Engine.FilterOperator.Equal, Me.MIDArea))
            Me.MIDConfig = -1
            Me.CmdListConfig.Commands.Clear()
            Me.CmdTextConfig.ControlValue = Nothing
            Me.FrmCuadroMando.Text = "Cuadro de Mando: "
            Me.DisposeControls()
            Me.NumCols.Value = 5
            Me.NumRows.Value = 5
            Me.SetColumnAndRows(Convert.ToInt32(Me.NumCols.Value), Convert.ToInt32(Me.NumRows.Value))
            Me.CheckCountControls()

            If Not Me.MDtConfigs Is Nothing AndAlso Me.MDtConfigs.Rows.Count > 0 Then
                Dim I As Integer = 0
                ' An empty filter with sort "DescConfig" returns every header ordered by name, so
                ' the menu lists the configurations in that order.
                For Each Dr As DataRow In Me.MDtConfigs.Select("", "DescConfig")
                    Dim cmd As New Janus.Windows.UI.CommandBars.UICommand("Config" & CType(Dr("IDConfig"), Integer))
                    cmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
                    cmd.Text = CStr(Dr("DescConfig"))
                    cmd.Icon = ExpertisApp.GetIcon("xConfig")
                    cmd.Tag = Dr("IDConfig")
                    AddHandler cmd.Click, AddressOf AccionCargarConfig
                    Me.CmdListConfig.Commands.Add(cmd)
                Next
                Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.CmdListConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If
            Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Me.MBlnCambiandoConfig = False
        End If
    End Sub

    'Tengo cargado el Array MGrpInfo y hay elementos. que te carga en control de filtrosGrid y cargas los datos
    Private Sub AccionCargarConfig(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        MBlnCambiandoConfig = True
        For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdListConfig.Commands
            ' The loaded entry becomes checked. Every other entry is unchecked.
            If cmd.Tag = e.Command.Tag Then
                cmd.IsChecked = True
            Else
                cmd.IsChecked = False
            End If
        Next
        Me.MIDConfig = CType(e.Command.Tag, Integer)
        ' The tag is joined into the filter text, so an IDConfig of 12 selects with "IDConfig =
        ' 12". No match leaves DrConfig empty, and the grid and panels are then left as they were.
        Me.DrConfig = Me.MDtConfigs.Select("IDConfig = " & e.Command.Tag)
        Me.FrmFiltrosGraficos.Visible = False

        ' The chart filter values survive only when the filter dialog triggered the reload,
        ' because MBlNFiltros is True only during that call. Every other load starts with an empty
        ' list.
        If Not MBlNFiltros Then
            Me.MGrpInfo = New Business.General.GraphicInfo() {}
        End If

        If Me.DrConfig.Length() > 0 Then
            Me.DisposeControls()

            ' The counters change while MBlnCambiandoConfig is True, so their handlers do nothing.
            ' The explicit SetColumnAndRows below does the one rebuild.
            Me.NumCols.Value = Me.DrConfig(0)("Cols")
            Me.NumRows.Value = Me.DrConfig(0)("Rows")

            Me.SetColumnAndRows(Convert.ToInt32(Me.NumCols.Value), Convert.ToInt32(Me.NumRows.Value))

            Me.MDtComponentes = New Business.General.CuadroMandoComponentes().Filter(New Engine.FilterItem("IDConfig", Engine.FilterOperator.Equal, CType(e.Command.Tag, Integer)))
            If Not Me.MDtComponentes Is Nothing AndAlso Me.MDtComponentes.Rows.Count > 0 Then
                Dim ControlTemp As Object
                For Each Dr As DataRow In Me.MDtComponentes.Select
                    Select Case CInt(Dr("IDTipoControl"))
                        Case Business.BusinessEnum.enumTipoControlCuadroMando.TipoGrid
                            ControlTemp = New CtrlMgrGrid
                            CType(ControlTemp, CtrlMgrGrid).OptionsSource = New CtrlMgrGrid().GetOptionsSource(Dr("Options"))
                            ' DataLayoutSource takes row, col, rowspan, colspan, unlike the
                            ' column-first TableInfo. A stored span of zero is skipped, so the
                            ' panel keeps the table's default span.
                            CType(ControlTemp, CtrlMgrGrid).LayoutSource = New CtrlMgrGrid.DataLayoutSource(Dr("Row"), Dr("Col"), Dr("RowSpan"), Dr("ColSpan"))
                            CType(ControlTemp, CtrlMgrGrid).SetSource(CType(ControlTemp, CtrlMgrGrid).OptionsSource)
                            CType(ControlTemp, CtrlMgrGrid).SetToolTip()
                            CType(ControlTemp, CtrlMgrGrid).Dock = DockStyle.Fill
                            AddHandler CType(ControlTemp, CtrlMgrGrid).BorrarControl, AddressOf BorrarControl
                            Me.TableMain.Controls.Add(ControlTemp, Dr("Col"), Dr("Row"))

                            If Dr("RowSpan") <> 0 Then Me.TableMain.SetRowSpan(ControlTemp, Dr("RowSpan"))
                            If Dr("ColSpan") <> 0 Then Me.TableMain.SetColumnSpan(ControlTemp, Dr("ColSpan"))

                        Case Business.BusinessEnum.enumTipoControlCuadroMando.TipoGrafico
                            ControlTemp = New CtrlMgrGraphic
                            CType(ControlTemp, CtrlMgrGraphic).OptionsSource = New CtrlMgrGraphic().GetOptionsSource(Dr("Options"))
                            CType(ControlTemp, CtrlMgrGraphic).LayoutSource = New CtrlMgrGraphic.DataLayoutSource(Dr("Row"), Dr("Col"), Dr("RowSpan"), Dr("ColSpan"))

                            'Antes de hacer nada asigno las propiedades de filtro
                            If Enumerable.Count(Of Business.General.GraphicInfo)(MGrpInfo) > 0 Then
                                For Each GrpItem As Business.General.GraphicInfo In MGrpInfo
                                    If GrpItem.IDGrafico = CType(ControlTemp, CtrlMgrGraphic).OptionsSource.GrpInfo.IDGrafico Then
                                        CType(ControlTemp, CtrlMgrGraphic).OptionsSource.GrpInfo.ValorCampoFiltro1 = GrpItem.ValorCampoFiltro1
                                        Exit For
                                    End If
                                Next
                            End If

                            CType(ControlTemp, CtrlMgrGraphic).SetToolTip()
                            CType(ControlTemp, CtrlMgrGraphic).Dock = DockStyle.Fill
                            AddHandler CType(ControlTemp, CtrlMgrGraphic).BorrarControl, AddressOf BorrarControl
                            Me.TableMain.Controls.Add(ControlTemp, Dr("Col"), Dr("Row"))

                            If Dr("RowSpan") <> 0 Then Me.TableMain.SetRowSpan(ControlTemp, Dr("RowSpan"))
                            If Dr("ColSpan") <> 0 Then Me.TableMain.SetColumnSpan(ControlTemp, Dr("ColSpan"))

                            ' The chart is read back from its cell and SetSource is called on it
                            ' after it is in the table.
                            Dim CtrlGraph As CtrlMgrGraphic = CType(Me.TableMain.GetControlFromPosition(CInt(Dr("Col")), CInt(Dr("Row"))), CtrlMgrGraphic)
                            CtrlGraph.SetSource(CType(ControlTemp, CtrlMgrGraphic).OptionsSource)
                            ' The filter frame is shown as soon as any loaded chart has a filter
                            ' sentence. It was hidden at the start of the load.
                            If Engine.Global.Length(CType(ControlTemp, CtrlMgrGraphic).OptionsSource.GrpInfo.SentenciaFiltro1) > 0 Then
                                Me.FrmFiltrosGraficos.Visible = True
                            End If

                        Case Business.BusinessEnum.enumTipoControlCuadroMando.TipoReportService
                            ControlTemp = New CtrlMgrReportService
                            CType(ControlTemp, CtrlMgrReportService).OptionsSource = New CtrlMgrReportService().GetOptionsSource(Dr("Options"))
                            CType(ControlTemp, CtrlMgrReportService).LayoutSource = New CtrlMgrReportService.DataLayoutSource(Dr("Row"), Dr("Col"), Dr("RowSpan"), Dr("ColSpan"))
                            CType(ControlTemp, CtrlMgrReportService).SetSource(CType(ControlTemp, CtrlMgrReportService).OptionsSource)
                            CType(ControlTemp, CtrlMgrReportService).EstadoDiseño = False
                            CType(ControlTemp, CtrlMgrReportService).SetToolTip()
                            CType(ControlTemp, CtrlMgrReportService).Dock = DockStyle.Fill
                            AddHandler CType(ControlTemp, CtrlMgrReportService).BorrarControl, AddressOf BorrarControl
                            Me.TableMain.Controls.Add(ControlTemp, Dr("Col"), Dr("Row"))

                            If Dr("RowSpan") <> 0 Then Me.TableMain.SetRowSpan(ControlTemp, Dr("RowSpan"))
                            If Dr("ColSpan") <> 0 Then Me.TableMain.SetColumnSpan(ControlTemp, Dr("ColSpan"))
                    End Select
                Next
            End If
            ' The caption and name box take the stored name. MBlnCambiandoConfig is still True, so
            ' setting the name does not mark the state Modified.
            Me.FrmCuadroMando.Text = "Cuadro de Mando: " & CType(Me.DrConfig(0)("DescConfig"), String)

            Me.CmdTextConfig.ControlValue = CType(Me.DrConfig(0)("DescConfig"), String)
            ' Delete is offered only when the program alias is "MGR"; the other aliases lock
            ' editing in LoadFormAlias.
            If ProgramInfo.Alias = "MGR" Then
                Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
        MBlnCambiandoConfig = False
    End Sub

    ''' <summary>
    ''' Chooses an area. The clicked entry is checked when its IsChecked reads False at this point.
    ''' Every other entry, and the clicked one when it already reads True, is unchecked, while
    ''' MIDArea takes the clicked tag either way.
    ''' </summary>
    Private Sub AccionCargarArea(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Me.FrmFiltrosGraficos.Visible = False
        Me.MGrpInfo = New Business.General.GraphicInfo() {}

        For Each cmd As Janus.Windows.UI.CommandBars.UICommand In Me.CmdAreas.Commands
            If Not e.Command.IsChecked AndAlso cmd.Tag = e.Command.Tag Then
                cmd.IsChecked = True
            Else
                cmd.IsChecked = False
            End If
        Next
        Me.MIDArea = CType(e.Command.Tag, Integer)
        Me.CmdAreas.Text = "Área: " & e.Command.Text
        ' The area's configurations are reloaded only when nothing is pending. During a new or
        ' modified design, only MIDArea and the caption change, and GuardarConfig then stores that
        ' area as TipoAreaGrafico.
        If Me.MRecordSate = Engine.UI.RecordsState.Any OrElse Me.MRecordSate = Engine.UI.RecordsState.Deleted Then
            LoadConfigs()
        End If
    End Sub

#End Region

#Region "Grid Filtros"
    ''' <summary>
    ''' Chart filter info shared by BtnFiltros_Click and AccionCargarConfig: the dialog reads and
    ''' returns it, and the reload copies ValorCampoFiltro1 from it by IDGrafico.
    ''' </summary>
    Private MGrpInfo() As Business.General.GraphicInfo
    Private MBlNFiltros As Boolean = False

#End Region

    ''' <summary>
    ''' With alias "MGR", only the caption is set and editing stays open. Any other alias picks a
    ''' fixed area, loads its configurations and disables every editing command. An alias not listed
    ''' leaves IDArea at its default of 0.
    ''' </summary>
    Private Sub LoadFormAlias()

        Select Case ProgramInfo.Alias
            Case "MGR"
                Me.Text = ProgramInfo.FormCaption
            Case Else
                Dim IDArea As Integer
                Select Case ProgramInfo.Alias
                    Case "DIAGCMDCLIE"
                        IDArea = 0
                    Case "DIAGCMDPROV"
                        IDArea = 1
                    Case "DIAGCMDCOBRO"
                        IDArea = 2
                    Case "DIAGCMDCRM"
                        IDArea = 4
                    Case "DIAGCMDSTOCKS"
                        IDArea = 5
                    Case "DIAGCMDCALIDAD"
                        IDArea = 6
                    Case "DIAGCMDPROYECTOS"
                        IDArea = 7
                    Case "DIAGCMDRRHH"
                        IDArea = 8
                    Case "DIAGCMDPROD"
                        IDArea = 9
                    Case "DIAGCMDGMAO"
                        IDArea = 10
                    Case "DIAGCMDTPV"
                        IDArea = 11
                End Select

                ' If no area command carries that value, nothing is loaded, editing stays enabled
                ' and the caption is unchanged.
                For Each cmdArea As Janus.Windows.UI.CommandBars.UICommand In Me.CmdAreas.Commands
                    If CType(cmdArea.Tag, Integer) = IDArea Then
                        Me.Text = ProgramInfo.FormCaption
                        cmdArea.IsChecked = True
                        Me.CmdAreas.Text = "Área: " & cmdArea.Text
                        Me.MIDArea = CType(cmdArea.Tag, Integer)
                        Me.LoadConfigs()
                        Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdGuardarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdCancelarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdAreas.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdParam.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Me.CmdTextConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                        Exit For
                    End If
                Next
        End Select

    End Sub

#Region " Formulario "
    ''' <summary>
    ''' The order matters: the palette and area commands must exist before LoadFormAlias looks up
    ''' its area. LoadConfigs runs while MIDArea is still -1 and does nothing until LoadFormAlias
    ''' calls it again.
    ''' </summary>
    Private Sub MntoCuadroMando_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            'Intento cargar los componentes del cuadro de mando
            LoadControls()
            'Intento cargar las Areas
            LoadAreas()
            'Intento cargar las Configuraciones
            LoadConfigs()
            'Cargo parámetros del Alias
            LoadFormAlias()
        End If
    End Sub

    Private Sub MntoCuadroMando_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The user is asked only when something is pending (Added or Modified) and at least one
        ' control is placed. Answering No cancels the close.
        If Me.MRecordSate <> Engine.UI.RecordsState.Any AndAlso Me.MRecordSate <> Engine.UI.RecordsState.Deleted AndAlso Me.TableMain.Controls.Count > 0 Then
            Dim res As DialogResult = ExpertisApp.GenerateMessage("Hay cambios pendientes para guardar.| ¿Desea Salir?", _
                              MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf)

            If res = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

#Region " Opciones del Menu  "

    Private Sub CmdNuevaConfig_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdNuevaConfig.Click
        AñadirConfig()
    End Sub

    Private Sub CmdBorrarConfig_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdBorrarConfig.Click
        BorrarConfig()
    End Sub

    Private Sub CmdGuardarConfig_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdGuardarConfig.Click
        GuardarConfig()
    End Sub

    Private Sub CmdCancelarConfig_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdCancelarConfig.Click
        CancelarConfig()
    End Sub

    ''' <summary>
    ''' Ignored while code is loading a configuration. Editing the name when nothing is pending
    ''' marks the configuration Modified and switches on save and cancel. The inner test always
    ''' passes once the outer one has, so Deleted or Any simply becomes Modified.
    ''' </summary>
    Private Sub CmdTextConfig_ControlValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdTextConfig.ControlValueChanged
        If Not MBlnCambiandoConfig Then
            If Me.MRecordSate = Engine.UI.RecordsState.Deleted OrElse Me.MRecordSate = Engine.UI.RecordsState.Any Then
                If Me.MRecordSate <> Engine.UI.RecordsState.Added Then
                    Me.MRecordSate = Engine.UI.RecordsState.Modified
                    Me.CmdNuevaConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                    Me.CmdBorrarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.False
                    Me.CmdGuardarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                    Me.CmdCancelarConfig.Enabled = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub

    Private Sub CmdConfig_Click(sender As System.Object, e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdConfig.Click
        DiseñarForm()
    End Sub

    Private Sub CmdParam_Click(sender As Object, e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdParam.Click
        ExpertisApp.OpenForm("GRDGRAPH")
    End Sub

#End Region

#Region "Controles"
    ''' <summary>
    ''' A drop hands the event to AgregarControl, which places the panel. DragEnter must allow Copy
    ''' or the table would refuse the drop.
    ''' </summary>
    Private Sub TableMain_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles TableMain.DragDrop
        AgregarControl(e)
    End Sub

    Private Sub TableMain_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles TableMain.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub

#End Region

#Region "Opciones de Diseños"
    Private Sub BtnRefrescar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefrescar.Click
        RefrescarControles()
    End Sub

    ''' <summary>
    ''' After confirmation, every control is removed without being disposed, and the state is set to
    ''' Modified whatever it was before.
    ''' </summary>
    Private Sub BtnClearControls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearControls.Click
        If ExpertisApp.GenerateMessage("¿Desea Borrar todos los controles en pantalla?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.MRecordSate = Engine.UI.RecordsState.Modified
            ClearControls()
            CheckCountControls()
        End If
    End Sub

#End Region

#Region "Opciones de Filtros"
    ''' <summary>
    ''' Gathers the filter info of every chart that has a filter sentence when none is held yet,
    ''' then shows the filter dialog. On OK it reloads the current configuration with the returned
    ''' values.
    ''' </summary>
    Private Sub BtnFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFiltros.Click
        Dim FrmFiltros As New frmFiltrosGraficos
        Dim Ctrlx As Object

        If Enumerable.Count(Of Business.General.GraphicInfo)(MGrpInfo) <= 0 Then
            For Each Ctrlx In Me.TableMain.Controls
                'si es de tipo gráfica obtengo el tipo
                If TypeOf (Ctrlx) Is CtrlMgrGraphic Then
                    'Pregunto si tiene filtro
                    If Engine.Global.Length(CType(Ctrlx, CtrlMgrGraphic).OptionsSource.GrpInfo.SentenciaFiltro1) > 0 Then
                        ' The array grows by one slot per filtered chart: with two such charts it
                        ' goes to length 1 and then 2, each new slot taking that chart's GrpInfo.
                        ' TypeOf also accepts subclasses, unlike the exact GetType tests
                        ' elsewhere.
                        ReDim Preserve MGrpInfo(Enumerable.Count(Of Business.General.GraphicInfo)(MGrpInfo))
                        MGrpInfo(Enumerable.Count(Of Business.General.GraphicInfo)(MGrpInfo) - 1) = CType(Ctrlx, CtrlMgrGraphic).OptionsSource.GrpInfo
                    End If
                End If
            Next
        End If

        FrmFiltros.GrpInfo = MGrpInfo
        'Va cargando la configuración del filtro en cuestión
        If FrmFiltros.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Cargo el filtro
            MBlNFiltros = True
            ' MBlNFiltros is True only around this reload, so AccionCargarConfig keeps MGrpInfo
            ' and applies the chosen values instead of clearing them.
            MGrpInfo = FrmFiltros.GrpInfo
            Dim cmd As Janus.Windows.UI.CommandBars.UICommand
            For Each cmd In Me.CmdListConfig.Commands
                If cmd.Tag = Me.MIDConfig Then
                    Me.AccionCargarConfig(cmd, New CommandBars.CommandEventArgs(cmd))
                    Exit For
                End If
            Next
            MBlNFiltros = False
        End If
        FrmFiltros.Dispose()
    End Sub
#End Region

#Region "Controles Scroll"

    ''' <summary>
    ''' Cell borders are drawn only while the check box is on. DiseñarForm applies the same rule
    ''' when design mode starts.
    ''' </summary>
    Private Sub ChkVerLineas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerLineas.CheckedChanged
        Select Case Me.ChkVerLineas.Checked
            Case True
                Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.Single
            Case Else
                Me.TableMain.CellBorderStyle = TableLayoutPanelCellBorderStyle.None
        End Select
    End Sub

    ''' <summary>
    ''' The user changing the column count resizes the grid live. Calls made while
    ''' MBlnCambiandoConfig is True are skipped, because the loading code sets the size itself.
    ''' </summary>
    Private Sub NumCols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumCols.ValueChanged
        If Not MBlnCambiandoConfig Then
            SetColumnAndRows(Convert.ToInt32(NumCols.Value), Convert.ToInt32(NumRows.Value))
            CheckCountControls()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the column counter. Both handlers pass both counter values, so each rebuild
    ''' uses the current value of the other counter.
    ''' </summary>
    Private Sub NumRows_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumRows.ValueChanged
        If Not MBlnCambiandoConfig Then
            SetColumnAndRows(Convert.ToInt32(NumCols.Value), Convert.ToInt32(NumRows.Value))
            CheckCountControls()
        End If
    End Sub
#End Region

End Class
