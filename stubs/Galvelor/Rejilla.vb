' Stand-in for Galvelor.EDN.Controles.Rejilla (the library's data grid): a DataGridView whose
' properties, permissions and events are mapped onto the plain grid's own.
Namespace Galvelor.EDN.Controles.Rejilla

    ''' <summary>What the user may do in the grid.</summary>
    Public Class Permisos

        Public Enum EnumPermisos
            PermisoOrdenar
            PermisoAnadir
            PermisoBorrar
            PermisoModificar
            PermisoRedimensionarColumnas
        End Enum

        Private ReadOnly rejilla As Rejilla
        Private ReadOnly valores As New Dictionary(Of EnumPermisos, Boolean)

        Friend Sub New(ByVal owner As Rejilla)
            rejilla = owner
        End Sub

        Public Property Permiso(ByVal p As EnumPermisos) As Boolean
            Get
                Dim v As Boolean
                If valores.TryGetValue(p, v) Then Return v
                Return True
            End Get
            Set(value As Boolean)
                valores(p) = value
                Aplicar(p, value)
            End Set
        End Property

        Friend Sub Aplicar(ByVal p As EnumPermisos, ByVal value As Boolean)
            Select Case p
                Case EnumPermisos.PermisoOrdenar
                    For Each c As DataGridViewColumn In rejilla.Columns
                        c.SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                    Next
                Case EnumPermisos.PermisoAnadir
                    rejilla.AllowUserToAddRows = value
                Case EnumPermisos.PermisoBorrar
                    rejilla.AllowUserToDeleteRows = value
                Case EnumPermisos.PermisoModificar
                    rejilla.EditMode = If(value, DataGridViewEditMode.EditOnKeystrokeOrF2, DataGridViewEditMode.EditProgrammatically)
                Case EnumPermisos.PermisoRedimensionarColumnas
                    rejilla.AllowUserToResizeColumns = value
            End Select
        End Sub

        Friend Sub AplicarTodos()
            For Each kv As KeyValuePair(Of EnumPermisos, Boolean) In valores
                Aplicar(kv.Key, kv.Value)
            Next
        End Sub

    End Class

    ''' <summary>Look of the grid.</summary>
    Public Class PropiedadesRejilla

        Private ReadOnly rejilla As Rejilla
        Private ReadOnly _permisos As Permisos

        Friend Sub New(ByVal owner As Rejilla)
            rejilla = owner
            _permisos = New Permisos(owner)
        End Sub

        Public ReadOnly Property Permisos As Permisos
            Get
                Return _permisos
            End Get
        End Property

        Public Property TituloRejilla As String
        Public Property VisibleBarraEstado As Boolean
        Public Property OscurecerColumnaActual As Boolean

        Public Property ColorAlternado As Color
            Get
                Return rejilla.AlternatingRowsDefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                rejilla.AlternatingRowsDefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Property ColorFondoSeleccion As Color
            Get
                Return rejilla.DefaultCellStyle.SelectionBackColor
            End Get
            Set(value As Color)
                rejilla.DefaultCellStyle.SelectionBackColor = value
            End Set
        End Property

        Public Property ColorLineaRejilla As Color
            Get
                Return rejilla.GridColor
            End Get
            Set(value As Color)
                rejilla.GridColor = value
            End Set
        End Property

        Public Property FuenteTextoGrid As Font
            Get
                Return rejilla.DefaultCellStyle.Font
            End Get
            Set(value As Font)
                rejilla.DefaultCellStyle.Font = value
            End Set
        End Property

        Public Property PermitirCambiarAlturaCelda As Boolean
            Get
                Return rejilla.AllowUserToResizeRows
            End Get
            Set(value As Boolean)
                rejilla.AllowUserToResizeRows = value
            End Set
        End Property

        Public Property SeleccionarFilaEntera As Boolean
            Get
                Return rejilla.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End Get
            Set(value As Boolean)
                rejilla.SelectionMode = If(value, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Property SeleccionMultiple As Boolean
            Get
                Return rejilla.MultiSelect
            End Get
            Set(value As Boolean)
                rejilla.MultiSelect = value
            End Set
        End Property

        Public Property VisibleCabeceraColumnas As Boolean
            Get
                Return rejilla.ColumnHeadersVisible
            End Get
            Set(value As Boolean)
                rejilla.ColumnHeadersVisible = value
            End Set
        End Property

        Public Property VisibleCabeceraFilas As Boolean
            Get
                Return rejilla.RowHeadersVisible
            End Get
            Set(value As Boolean)
                rejilla.RowHeadersVisible = value
            End Set
        End Property

        ''' <summary>Height of the column headers; 0 when they are hidden.</summary>
        Public ReadOnly Property AlturaCabecera As Integer
            Get
                Return If(rejilla.ColumnHeadersVisible, rejilla.ColumnHeadersHeight, 0)
            End Get
        End Property

        Public ReadOnly Property AlturaFila As Integer
            Get
                Return rejilla.RowTemplate.Height
            End Get
        End Property

    End Class

    ''' <summary>One column of the grid.</summary>
    Public Class ColumnaRejilla

        Private ReadOnly columna As DataGridViewColumn

        Friend Sub New(ByVal c As DataGridViewColumn)
            columna = c
        End Sub

        Public ReadOnly Property Nombre As String
            Get
                If Not String.IsNullOrEmpty(columna.DataPropertyName) Then Return columna.DataPropertyName
                Return columna.Name
            End Get
        End Property

        Public Property Alineacion As DataGridViewContentAlignment
            Get
                Return columna.DefaultCellStyle.Alignment
            End Get
            Set(value As DataGridViewContentAlignment)
                columna.DefaultCellStyle.Alignment = value
            End Set
        End Property

        ''' <summary>A forbidden column is not shown.</summary>
        Public Property Prohibida As Boolean
            Get
                Return Not columna.Visible
            End Get
            Set(value As Boolean)
                columna.Visible = Not value
            End Set
        End Property

        Public Property Ancho As Integer
            Get
                Return columna.Width
            End Get
            Set(value As Integer)
                columna.Width = value
            End Set
        End Property

    End Class

    Public Class Rejilla
        Inherits System.Windows.Forms.DataGridView

        Public Class DataSourceEventArgs
            Inherits EventArgs
            Private ReadOnly _ds As Object
            Public Sub New(ByVal ds As Object)
                _ds = ds
            End Sub
            Public ReadOnly Property DataSource As Object
                Get
                    Return _ds
                End Get
            End Property
        End Class

        Public Class PintarCeldaEventArgs
            Inherits EventArgs
            Private ReadOnly _col As ColumnaRejilla
            Private ReadOnly _style As DataGridViewCellStyle
            Public Sub New(ByVal col As ColumnaRejilla, ByVal style As DataGridViewCellStyle)
                _col = col
                _style = style
            End Sub
            Public ReadOnly Property Columna As ColumnaRejilla
                Get
                    Return _col
                End Get
            End Property
            Public ReadOnly Property CellStyle As DataGridViewCellStyle
                Get
                    Return _style
                End Get
            End Property
        End Class

        Public Event DataSourceAsignado(ByVal sender As Object, ByVal e As DataSourceEventArgs)
        Public Event FilaIndiceChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event PintarCeldaEvent(ByVal sender As Object, ByVal e As PintarCeldaEventArgs)

        Private ReadOnly _propiedades As PropiedadesRejilla
        Private filaIndice As Integer = -1

        Public Sub New()
            MyBase.New()
            _propiedades = New PropiedadesRejilla(Me)
            Me.AutoGenerateColumns = True
        End Sub

        Public ReadOnly Property Propiedades As PropiedadesRejilla
            Get
                Return _propiedades
            End Get
        End Property

        ''' <summary>Whether cells are painted through PintarCeldaEvent.</summary>
        Public Property PintarManual As Boolean = True

        Public Property IndiceActualEnVista As Integer
            Get
                If Me.CurrentCell Is Nothing Then Return -1
                Return Me.CurrentCell.RowIndex
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Me.RowCount AndAlso Me.ColumnCount > 0 Then
                    PosicionarCelda(value, 0)
                End If
            End Set
        End Property

        Public ReadOnly Property NumeroFilasEnVista As Integer
            Get
                Return Me.RowCount - If(Me.AllowUserToAddRows, 1, 0)
            End Get
        End Property

        ''' <summary>The data row of the current grid row, or Nothing.</summary>
        Public ReadOnly Property FilaActual As DataRow
            Get
                If Me.CurrentRow Is Nothing Then Return Nothing
                Dim drv As DataRowView = TryCast(Me.CurrentRow.DataBoundItem, DataRowView)
                If drv Is Nothing Then Return Nothing
                Return drv.Row
            End Get
        End Property

        Public Sub QuitarTodosPermisos()
            For Each p As Permisos.EnumPermisos In [Enum].GetValues(GetType(Permisos.EnumPermisos))
                _propiedades.Permisos.Permiso(p) = False
            Next
        End Sub

        ''' <summary>Moves to a cell; the column index counts visible columns.</summary>
        Public Sub PosicionarCelda(ByVal fila As Integer, ByVal columna As Integer)
            If fila < 0 OrElse fila >= Me.RowCount Then Exit Sub
            Dim visibles As New List(Of DataGridViewColumn)
            For Each c As DataGridViewColumn In Me.Columns
                If c.Visible Then visibles.Add(c)
            Next
            If visibles.Count = 0 Then Exit Sub
            Dim col As DataGridViewColumn = visibles(Math.Min(columna, visibles.Count - 1))
            Me.CurrentCell = Me.Rows(fila).Cells(col.Index)
        End Sub

        Public Function DameColumna(ByVal nombre As String) As ColumnaRejilla
            For Each c As DataGridViewColumn In Me.Columns
                If String.Equals(c.DataPropertyName, nombre, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Name, nombre, StringComparison.OrdinalIgnoreCase) Then
                    Return New ColumnaRejilla(c)
                End If
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If e.ListChangedType = System.ComponentModel.ListChangedType.Reset Then
                _propiedades.Permisos.AplicarTodos()
                RaiseEvent DataSourceAsignado(Me, New DataSourceEventArgs(Me.DataSource))
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim nueva As Integer = If(Me.CurrentCell Is Nothing, -1, Me.CurrentCell.RowIndex)
            If nueva <> filaIndice Then
                filaIndice = nueva
                RaiseEvent FilaIndiceChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If PintarManual AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
                RaiseEvent PintarCeldaEvent(Me, New PintarCeldaEventArgs(New ColumnaRejilla(Me.Columns(e.ColumnIndex)), e.CellStyle))
            End If
        End Sub

    End Class

End Namespace
