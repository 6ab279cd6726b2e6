Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application
Imports Cyrinex.Expertis.Engine.BE


#End Region

Partial Public Class Calendar
    Inherits System.Windows.Forms.UserControl

#Region " InitializeComponent "

    ''' <summary>
    ''' The getter returns this field. Only the setter copies it to XCalendarBase, so until the
    ''' setter runs the inner control keeps its own text.
    ''' </summary>
    Private m_strAttributes As String = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Turnos")

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The TipoDia and Color columns of General.DayColors.ReturnValues are what
        ' gridDayTypes_FormattingRow reads, so the legend source must keep both columns under
        ' those names.
        Me.gridDayTypes.DataSource = General.DayColors.ReturnValues
        ' This must stay after InitializeComponent, which creates usrAttributes and XCalendarBase;
        ' before it both are Nothing and these reads would throw. These lines write back the names
        ' the inner controls already hold, such as "Fecha", "TipoDia" and "IDTipoTurno" from the
        ' designer.
        Me.IDFieldName = Me.usrAttributes.IDName
        Me.DescFieldName = Me.usrAttributes.DescName
        Me.ColorFieldName = Me.usrAttributes.ColorName
        Me.DateFieldName = Me.XCalendarBase.DateFieldName
        Me.DayTypeFieldName = Me.XCalendarBase.DayTypeFieldName
        Me.AttributeTypeFieldName = Me.XCalendarBase.AttributeTypeFieldName

    End Sub

    Public Event CalendarChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event CalendarNavigated(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Shadows hides Control.MouseDown. A handler attached through a reference typed as Control or
    ''' UserControl does not receive these forwarded clicks.
    ''' </summary>
    Public Shadows Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    Private Sub gridDayTypes_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridDayTypes.FormattingRow
        Dim style As New Janus.Windows.GridEX.GridEXFormatStyle
        style.BackColorAlphaMode = Janus.Windows.GridEX.AlphaMode.UseAlpha
        ' The key carries the day type, for example "FMT-" plus the translated "Festivo", so each
        ' day type gets its own style key.
        style.Key = "FMT-" & CStr(e.Row.Cells("TipoDia").Value)
        style.BackgroundGradientMode = Janus.Windows.GridEX.BackgroundGradientMode.WindowsXP
        ' Under Option Compare Text this Select Case ignores case. Each cell is matched against
        ' the translated label, so the rows must carry translated text. A DBNull TipoDia makes
        ' CStr throw. A value matching no Case gets no color.
        Select Case CStr(e.Row.Cells("TipoDia").Value)
            Case Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Laborable")
                style.BackColor = General.DayColors.Laborable
                Me.gridDayTypes.FormatStyles.Add(style)
                e.Row.Cells("Color").FormatStyle = style
            Case Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Festivo")
                style.BackColor = General.DayColors.Festivo
                Me.gridDayTypes.FormatStyles.Add(style)
                e.Row.Cells("Color").FormatStyle = style
            Case Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Vacación")
                style.BackColor = General.DayColors.Vacación
                Me.gridDayTypes.FormatStyles.Add(style)
                e.Row.Cells("Color").FormatStyle = style
        End Select
    End Sub

    Private Sub usrAttributes_SaveAttribute(ByVal Sender As Object, ByVal e As System.EventArgs) Handles usrAttributes.SaveAttributes
        ' DirectCast throws if the event is raised with a sender that is not an AttributesClass.
        Dim cls As AttributesClass = DirectCast(Sender, AttributesClass)
        cls.SaveAttributesTable()
        ' The calendar is refreshed only after the table is saved, so it paints with the saved
        ' shifts.
        XCalendarBase.RefreshAttributes(cls)
    End Sub

    Private Sub XCalendarBase_CalendarChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XCalendarBase.CalendarChanged
        ' The inner calendar's sender is passed on unchanged, so handlers receive XCalendarBase,
        ' not this control.
        RaiseEvent CalendarChanged(sender, e)
    End Sub

    Private Sub XCalendarBase_CalendarNavigated(ByVal sender As Object, ByVal e As System.EventArgs) Handles XCalendarBase.CalendarNavigated
        RaiseEvent CalendarNavigated(sender, e)
    End Sub


#End Region

#Region "Propiedades"

    ''' <summary>Activa el control de Calendar para su utilización</summary>
    <ComponentModel.DefaultValue(GetType(Boolean), "False")> _
    <System.ComponentModel.Browsable(False)> _
    Public Property Activate() As Boolean
        Get
            ' This is kept in XCalendarBase and is not browsable, so it is set from code, not from
            ' the designer.
            Return XCalendarBase.Activate
        End Get
        Set(ByVal Value As Boolean)
            XCalendarBase.Activate = Value
        End Set
    End Property

    ''' <summary>Devuelve o asigna una tabla que contiene la información del calendario(Fechas,Turnos...)</summary>
    ''' <remarks>Desde cualquier capa de objetos si se cargan los datos del calendario utilizando LoadDataset el proceso de carga del calendario
    ''' es automático. Si el calendario se carga directamente contra la BBDD esta APROPIEDAD debe rellenarse una vez se han cargado los datos</remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Property dsCalendar() As DataTable
        Get
            Return XCalendarBase.dsCalendar
        End Get
        Set(ByVal Value As DataTable)
            ' Nothing is ignored, so the calendar keeps its current table. Nothing cannot be used
            ' to clear the calendar.
            If Value Is Nothing Then
            Else
                XCalendarBase.dsCalendar = Value
            End If
        End Set
    End Property

    ''' <summary>Devuelve o asigna la tabla donde esta la información de los atributos que se pintan en el calendario</summary>
    ''' <remarks>Desde cualquier capa de objetos si se cargan los datos del calendario utilizando LoadDataset el proceso de carga del calendario
    ''' es automático. Si el calendario se carga directamente contra la BBDD esta APROPIEDAD debe rellenarse una vez se han cargado los datos</remarks>
    <System.ComponentModel.Browsable(False)> _
    Public Property dsAttributes() As DataTable
        Get
            Return usrAttributes.AttributesTable
        End Get
        Set(ByVal Value As DataTable)
            ' Nothing is ignored, so the table already loaded stays. Nothing cannot be used to
            ' clear the attributes.
            If Value Is Nothing Then
            Else
                usrAttributes.AttributesTable = Value
                ' The calendar is handed usrAttributes.dtAttributes, read after usrAttributes has
                ' taken the new table, not Value itself. Swapping these two lines would give the
                ' calendar the table held before the assignment.
                XCalendarBase.dsAttributes = usrAttributes.dtAttributes
            End If
        End Set
    End Property

    ''' <summary>Indica si el control es visible o no</summary>
    Public Property Visible() As Boolean
        Get
            ' This shows or hides only the inner calendar. The side panels with shifts and day
            ' types stay as they are.
            Return XCalendarBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            XCalendarBase.Visible = Value
        End Set
    End Property

    ''' <summary>Meses que se pintan en el CALENDAR, seleccionando UN MES se pinta el mes actual con lo que su llegada mas rapida, MES ACTUAL+1 pinta dos meses(EL ACTUAL Y EL SIGUIENTE), MES ACTUAL+2 pinta tres meses, SEIS MESES pinta seis y UN AÑO el mes actual y once mas </summary>
    <ComponentModel.DefaultValue(GetType(General.enMenuActionVer), "maCuatroMeses"), _
    ComponentModel.Category("Expertis-Calendar")> _
    Public Property MonthCountView() As General.enMenuActionVer
        Get
            ' This determines how many months are drawn, from one month up to a year.
            Return XCalendarBase.MonthCountView
        End Get
        Set(ByVal Value As General.enMenuActionVer)
            ' ParentDesingMode is passed before the value so the inner control's setter already
            ' knows whether it runs inside the designer. A control nested in a UserControl does
            ' not get DesignMode True on its own. KeyFieldName, DayBorderColor, DayTextForeColor,
            ' MonthHeaderTextForeColor and SelectedDayColor do not pass it.
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.MonthCountView = Value
        End Set
    End Property


    ''' <summary>Mes del primer recuadro de la visualización del control Calendar.</summary>
    ''' <remarks>Para la visualización de los meses anteriores del primero que se visualiza</remarks>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.DefaultValue(GetType(Short), "1"), _
    ComponentModel.Category("Expertis-Calendar")> _
    Public Property FirstMonth() As Short
        Get
            ' With MonthYear, this gives the first month shown. It is hidden from designer
            ' serialization, so it is set from code.
            Return XCalendarBase.FirstMonth
        End Get
        Set(ByVal Value As Short)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.FirstMonth = Value
        End Set
    End Property

    ''' <summary>Devuelve o asigna el Año del primer recuadro(Mes) del control Calendar</summary>
    <ComponentModel.DefaultValue(GetType(Short), "0"), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Category("Expertis-Calendar")> _
    Public Property MonthYear() As Short
        Get
            Return XCalendarBase.MonthYear
        End Get
        Set(ByVal Value As Short)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.MonthYear = Value
        End Set
    End Property

    ''' <summary>indica si se usa el pop-up personalizado en el control de calendario para asignar o modificar turnos</summary>
    <ComponentModel.DefaultValue(False), _
    ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Category("Expertis-Calendar")> _
    Public Property ShowPopUpSpecial() As Boolean
        Get
            Return XCalendarBase.ShowPopUpSpecial
        End Get
        Set(ByVal Value As Boolean)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.ShowPopUpSpecial = Value
        End Set
    End Property


    ''' <summary>indica si se usa el Pop-up personalizado del control de calendario para identificar los días/atributos</summary>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Category("Expertis-Calendar"), _
    ComponentModel.DefaultValue(False)> _
    Public Property UseSpecialToolTip() As Boolean
        Get
            Return XCalendarBase.UseSpecialToolTip
        End Get
        Set(ByVal Value As Boolean)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.UseSpecialToolTip = Value
        End Set
    End Property

    ''' <summary>si el día tiene un atributo asociado pinta el día con el color que tenga asignado el turno</summary>
    ''' <remarks>Si el día tiene asociado un turno sin color de fondo. se pinta dentro del día que se pinta con el tipo de día y no se ve el color del tipo. y asi se puede ver ambos en un solo día</remarks>
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.DefaultValue(False), _
    ComponentModel.Category("Expertis-Calendar")> _
    Public Property PaintDayAsAttribute() As Boolean
        Get
            Return XCalendarBase.PaintDayAsAttribute
        End Get
        Set(ByVal Value As Boolean)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.PaintDayAsAttribute = Value
        End Set
    End Property

    ''' <summary>Color de Fondo de los días normales del Calendar</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property DayColor() As System.Drawing.Color
        Get
            Return XCalendarBase.DayColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.DayColor = Value
            ' This also updates the legend's working-day color, which FormattingRow reads, so the
            ' calendar and the legend stay the same color.
            General.DayColors.Laborable = Value
        End Set
    End Property

    ''' <summary>Color de Fondo de los Turnos o atributos</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property NormalAttributeColor() As System.Drawing.Color
        Get
            Return XCalendarBase.NormalAttributeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.ParentDesingMode = Me.DesignMode
            XCalendarBase.NormalAttributeColor = Value
        End Set
    End Property

    ''' <summary>Columna de filtro en el wide que contiene el calendar</summary>
    ''' <remarks>Este campo tiene que estar en la tabla que se envia para el calendario y debe asignarse por programacion como: txtCustomerID.TextCriteria = Me.XTextBox1.KeyFieldName</remarks>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property KeyFieldName() As String
        Get
            Return XCalendarBase.KeyFieldName
        End Get
        Set(ByVal Value As String)
            XCalendarBase.KeyFieldName = Value
        End Set
    End Property

    ''' <summary>columnas de la tabla fechas</summary>
    ''' <remarks>columnas de la tabla fechas</remarks>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property DateFieldName() As String
        Get
            Return XCalendarBase.DateFieldName
        End Get
        Set(ByVal Value As String)
            XCalendarBase.DateFieldName = Value
        End Set
    End Property

    ''' <summary>columnas de la tabla fechas</summary>
    ''' <remarks>columnas de la tabla fechas</remarks>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property DayTypeFieldName() As String
        Get
            Return XCalendarBase.DayTypeFieldName
        End Get
        Set(ByVal Value As String)
            XCalendarBase.DayTypeFieldName = Value
        End Set
    End Property

    ''' <summary>columnas de la tabla fechas</summary>
    ''' <remarks>columnas de la tabla fechas</remarks>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property AttributeTypeFieldName() As String
        Get
            Return XCalendarBase.AttributeTypeFieldName
        End Get
        Set(ByVal Value As String)
            XCalendarBase.AttributeTypeFieldName = Value
        End Set
    End Property

    ''' <summary>Color del borde de los días normales del Calendar</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property DayBorderColor() As System.Drawing.Color
        Get
            Return XCalendarBase.DayBorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.DayBorderColor = Value
        End Set
    End Property

    ''' <summary>Color de Texto de los días normales del Calendar</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property DayTextForeColor() As System.Drawing.Color
        Get
            Return XCalendarBase.DayTextForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.DayTextForeColor = Value
        End Set
    End Property


    ''' <summary>Color de Texto de las cabeceras de los meses del Calendar</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property MonthHeaderTextForeColor() As System.Drawing.Color
        Get
            Return XCalendarBase.MonthHeaderTextForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.MonthHeaderTextForeColor = Value
        End Set
    End Property

    ''' <summary>Color de Fondo del día seleccionado en el calendar</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public Property SelectedDayColor() As System.Drawing.Color
        Get
            Return XCalendarBase.SelectedDayColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            XCalendarBase.SelectedDayColor = Value
        End Set
    End Property

    ''' <summary>Devuelve el Día Seleccionado como una fecha</summary>
    <ComponentModel.Category("Expertis-Calendar")> _
    Public ReadOnly Property SelectedDate() As Date
        Get
            ' This is read-only and is taken from XCalendarBase each time, so it reflects the day
            ' selected at the moment of the call.
            Return XCalendarBase.SelectedDate
        End Get
    End Property

    ''' <summary>Texto del título del panel de atributos en el control XCalendar</summary>
    <ComponentModel.Category("Expertis-Attributes")> _
    Public Property usrAttributesText() As String
        Get
            Return m_strAttributes
        End Get
        Set(ByVal Value As String)
            m_strAttributes = Value
            XCalendarBase.usrAttributesText = m_strAttributes
        End Set
    End Property

    ''' <summary>Campo que identifica el atributo/turno en la tabla de atributos que se recibe</summary>
    <ComponentModel.Category("Expertis-Attributes")> _
    Public Property IDFieldName() As String
        Get
            Return usrAttributes.IDName
        End Get
        Set(ByVal Value As String)
            usrAttributes.IDName = Value
        End Set
    End Property

    ''' <summary>Columna que tiene la Desnominación del atributo/turno en la tabla que envia a la clase</summary>
    <ComponentModel.Category("Expertis-Attributes")> _
    Public Property DescFieldName() As String
        Get
            Return usrAttributes.DescName
        End Get
        Set(ByVal Value As String)
            usrAttributes.DescName = Value
        End Set
    End Property

    ''' <summary>Columna que tiene el color del atributo/turno en la tabla que se envía a la clase</summary>
    <ComponentModel.Category("Expertis-Attributes")> _
    Public Property ColorFieldName() As String
        Get
            Return usrAttributes.ColorName
        End Get
        Set(ByVal Value As String)
            usrAttributes.ColorName = Value
        End Set
    End Property

#End Region

#Region "Métodos"

    ''' <summary>Devuelve la tabla modificada para añadir cambios o insertar en la BBDD. La tabla que se retorna puede ser el resultado de una actualización mediante la propiedad dsCalendar ó de una carga por DAL o DataEngine. La tabla que contiene los datos solamente tiene que estar formada por el campo de filtro y los nuevos datos que se insertan</summary>
    ''' <returns>Devuelve la tabla en el formato modificado al insertar o modificar</returns>
    ''' <remarks>Este método retorna la tabla que ha sido modificada... la tabla con los datos que se envió para actualizar debe tener solamente un cliente o expediente asignado.... o tener solamente las columnas del campo de filtro y las que se modificada o insertan... Cuando se selecciona sola una linea se devuelve la tabla vacia aunque se haya seleccionado o no linea... debe ser errores de C++ que no se han corregido nunca.</remarks>
    Public Function ModifiedCalendar() As DataTable
        ' This returns the table built by XCalendarBase. Going by the remarks above, it may come
        ' back empty when only one line is selected.
        Return XCalendarBase.ModifiedCalendar()
    End Function

    ''' <summary>Pinta los días año/mes/dia que llegan en la tabla que hay asignada en dsCalendar</summary>
    ''' <remarks>si la importación se realiza por medio de DAL o DataEngine la asignación de la tabla es automática.... si se realiza como ASIGNACION DIRECTA contra la BBDD entonces es necesario este método para pintar el calendario con las fechas... La tabla no siempre debe empezar por el mes 1, puede empezar por cualquier mes porque si el año tiene 13 meses estos se ordenan y se implanta en fecha de los meses en la tabla de fechas como mes mas la cantidad de meses que se sumen del primer año</remarks>
    Public Sub RefreshCalendar(ByVal dtNewTable As DataTable, Optional ByVal blnCancel As Boolean = False)
        ' The table is painted directly. It need not start in month 1, and blnCancel is passed on
        ' to XCalendarBase unchanged.
        XCalendarBase.RefreshCalendar(dtNewTable, blnCancel)
    End Sub

    ''' <summary>Crea UN TEXT que se utiliza para filtrar por la tabla FECHAS o la VISTA FECHAS creada en la BBDD y poder utilizarla para cargar los datos y enviarlos al control CALENDAR</summary>
    ''' <param name="blnInsertID">Inserta el ID(clave) de la tabla donde se filtra como primer campo de la tabla</param>
    ''' <remarks>Utilizando la tabla Fechas y el DataEngine puede filtrase fácilmente para enviar datos al calendar y para la tabla que lo soporta: Table.Add(CreateMonthFilter(True))... Cuando se utiliza este método el primer campo es el campo clave si se utiliza. Para hacer algo similar más fácil tenemos una VISTA que se llama FECHAS en la que puede seleccionarse una clave, DiaSemana , y otros campos de interés que se definen en la BBDD. Para obtener este filtro solamente se llama a View.Add(CreateMonthFilter(True))</remarks>
    Public Function CreateMonthFilter(Optional ByVal blnInsertID As Boolean = False) As Engine.Filter
        ' With blnInsertID True, the key field is the first field of the filter.
        Return XCalendarBase.CreateMonthFilter(blnInsertID)
    End Function

#End Region

#Region "Temporal"

#Region "Funciones para traducir"

    ' Función para traslada las etiquetas de los controles de la Class, a los idiomas que tiene implantados el data engine.
    Private Sub LoadTranslations()
        ' This translates whatever text the panels hold when Load runs, so it must run after
        ' InitializeComponent has set the captions.
        PnlAttributes.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(PnlAttributes.Text)
        PnlDayType.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(PnlDayType.Text)
    End Sub

#End Region

#End Region

    Private Sub XCalendarBase_MouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XCalendarBase.MouseDown
        ' Unlike CalendarChanged and CalendarNavigated, this passes Me as sender, so handlers see
        ' this control.
        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub Calendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translations are applied at Load, not in the constructor, so they use the captions set
        ' by the designer.
        LoadTranslations()
    End Sub

End Class
