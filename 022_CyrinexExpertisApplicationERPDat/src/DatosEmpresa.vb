' Maintains the company data record as a single-record form, with record navigation hidden, and
' seven logo images stored as byte columns. On activation the form fills the logo column names,
' moves to the first record if none is current and hides some fields in SAAS mode. Each navigation
' reloads the logos from the business object into the CtrlLogo controls of FlowPnlLogos. A logo
' control raises SalvarLogo, which writes the image bytes or DBNull into the shared DtLogos row
' and flags the change. UpdateData then saves the main record first and, if flagged, the logo
' table.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.UI

Public Class DatosEmpresa
    Inherits SimpleMnto

    ''' <summary>
    ''' Kept as the raw parameter string and turned into a Boolean with CBool at each use, so it
    ''' must hold a value CBool accepts.
    ''' </summary>
    Dim mExpertisSAAS As String
    Dim PosLogo As Integer = 0
    ''' <summary>
    ''' Seven slots, indexes 0 to 6, naming the logo columns in the same order as the seven controls
    ''' in FlowPnlLogos.
    ''' </summary>
    Dim Logos(6) As String
    Dim MBlnCambioLogo As Boolean
    ''' <summary>
    ''' Within one CargarLogos pass, the first empty logo shows a placeholder and every later empty
    ''' one is hidden; for example, with slot 0 filled and slots 1 and 2 empty, slot 1 shows the
    ''' placeholder and slot 2 is hidden.
    ''' </summary>
    Dim MBlnNoImage As Boolean = False
    ''' <summary>
    ''' Shared by CargarLogos, SalvarLogo and UpdateData; only row 0 is ever read or written.
    ''' </summary>
    Dim DtLogos As DataTable

    Public Sub New()
        'Llamada necesaria para el diseñador.
        InitializeComponent()

        mExpertisSAAS = New Parametro().ExpertisSAAS()
        If CBool(mExpertisSAAS) Then
            advIDEmpresa.EntityName = String.Empty
        End If
    End Sub

    Private Sub CargarStrLogos()
        Logos(0) = "Logo"
        Logos(1) = "Logo1"
        Logos(2) = "Logo2"
        Logos(3) = "Logo3"
        Logos(4) = "Logo4"
        Logos(5) = "Logo5"
        Logos(6) = "Logo6"
    End Sub

    Private Sub CargarLogos()
        Dim BusC As New Negocio.DatosEmpresa()
        DtLogos = BusC.Filter()
        Dim StrTitulo As String = String.Empty

        ' Index i addresses both Logos(i) and FlowPnlLogos.Controls(i), so the panel's control
        ' order must match the column order.
        For i As Integer = 0 To 6
            ' Assumes Filter returned at least one row.
            If Not IsDBNull(DtLogos.Rows(0).Item(Logos(i))) Then
                Dim b1() As Byte = CType(DtLogos.Rows(0).Item(Logos(i)), Byte())
                Dim s1 As New System.IO.MemoryStream(b1)
                Dim IM As New System.Drawing.Bitmap(CType(s1, System.IO.Stream))

                CType(FlowPnlLogos.Controls(i), CtrlLogo).ImageLogo = IM
                CType(FlowPnlLogos.Controls(i), CtrlLogo).BtnDelLogo.Enabled = True
            Else
                If Not MBlnNoImage Then
                    CType(FlowPnlLogos.Controls(i), CtrlLogo).ConstruirNoImage()
                    CType(FlowPnlLogos.Controls(i), CtrlLogo).Visible = True
                Else
                    CType(FlowPnlLogos.Controls(i), CtrlLogo).Visible = False
                End If
                MBlnNoImage = True
            End If

            ' Slot 0 is the document logo, slot 1 the quality certificate logo, and slots 2 to 6
            ' share a generic title.
            Select Case i
                Case 0
                    StrTitulo = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("LOGO: Pedidos, Albaranes, Facturas...")
                Case 1
                    StrTitulo = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("LOGO: Certificado Calidad")
                Case Else
                    StrTitulo = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("OTROS LOGOS")
            End Select

            CType(FlowPnlLogos.Controls(i), CtrlLogo).Titulo = StrTitulo
        Next i
        MBlnNoImage = False
    End Sub

    ''' <summary>
    ''' One handler serves all seven logo controls; IntNumberLogo picks both the panel control and
    ''' the column to change.
    ''' </summary>
    Private Sub SalvarLogo(ByVal IntNumberLogo As Integer, ByVal BlnBorrado As Boolean) Handles CtrlLogo1.SalvarLogo, CtrlLogo2.SalvarLogo, CtrlLogo3.SalvarLogo, CtrlLogo4.SalvarLogo, CtrlLogo5.SalvarLogo, CtrlLogo6.SalvarLogo, CtrlLogo7.SalvarLogo
        Dim Borrado As Boolean = True
        If Not BlnBorrado Then
            Dim s As New System.IO.MemoryStream()
            CType(FlowPnlLogos.Controls(IntNumberLogo), CtrlLogo).ImageLogo.Save(s, System.Drawing.Imaging.ImageFormat.Bmp)
            DtLogos.Rows(0).Item(Logos(IntNumberLogo)) = s.GetBuffer()
        ElseIf BlnBorrado = Borrado Then
            DtLogos.Rows(0).Item(Logos(IntNumberLogo)) = DBNull.Value
        End If
        ' Marks the form as modified so a save is offered, while MBlnCambioLogo tells UpdateData
        ' to save DtLogos as well.
        RecordsState = RecordsState.Modified
        MBlnCambioLogo = True
    End Sub

    Private Sub LoadDatos()
        If CBool(mExpertisSAAS) Then
            LblConsignatario.Visible = False
            TxtConsignatario.Visible = False
            LblBuzonEDI.Visible = False
            TxtBuzonEDI.Visible = False
            LblAutoridad.Visible = False
            TxtAutoridad.Visible = False
            LblSYNOLOR.Visible = False
            TxtSYNOLOR.Visible = False
            lblIDEmpresa.Visible = False
            advIDEmpresa.Visible = False
            lblHorasOficiales.Visible = False
            ntbHorasOficiales.Visible = False

            ' In SAAS mode the calendar action is hidden along with the fields above.
            UiCommandManager1.Commands.Item("Ver Calendario de Empresa").Visible = InheritableBoolean.False
        End If
    End Sub

    Private Sub VerCalendarioEmpresa()
        ' Opens the company calendar filtered by the current record's ID.
        ExpertisApp.OpenForm("CALEMPRESA", New FilterItem("ID", Me.CurrentRow.Item("ID")), Nothing, Nothing)
    End Sub

    Private Sub AccionCambiarFondo()
        Using FrmFondo As New FrmSelFondoExp
            FrmFondo.ShowDialog()
        End Using
    End Sub

    Private Sub DatosEmpresa_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Only one company record is edited, so the new, delete, duplicate and navigation commands
        ' are hidden.
        Me.NewRow.Visible = InheritableBoolean.False
        Me.Delete.Visible = InheritableBoolean.False
        Me.GoFirst.Visible = InheritableBoolean.False
        Me.GoPrevious.Visible = InheritableBoolean.False
        Me.GoNext.Visible = InheritableBoolean.False
        Me.GoLast.Visible = InheritableBoolean.False
        Me.Duplicate.Visible = InheritableBoolean.False
        ' The logo column names must be filled before CargarLogos indexes Logos.
        CargarStrLogos()
        If Me.CurrentRow Is Nothing Then
            Me.GotoRecord(DataProviderActions.FindFirst, Nothing, Nothing)
        End If

        LoadDatos()
    End Sub

    Private Sub DatosEmpresa_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        CargarLogos()
    End Sub

    Private Sub DatosEmpresa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.FormActions.Add("Ver Calendario de Empresa", AddressOf VerCalendarioEmpresa, ExpertisApp.GetIcon("calendar.ico", Nothing))
        Me.FormActions.Add("Cambiar Imagen de Fondo de Expertis", AddressOf AccionCambiarFondo, ExpertisApp.GetIcon("monitor_rgb.ico", Nothing))
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)
        Me.Cursor = Cursors.WaitCursor
        Dim bren As Negocio.DatosEmpresa = New Negocio.DatosEmpresa
        ' Fetches a fresh row from the view and overwrites every column with the form's current
        ' values, so CurrentRow must contain every column of the view.
        Dim Subdata As DataTable = New DataEngine().Filter("vfrmDatosEmpresa", "*", "", Nothing, False, False)
        Subdata.TableName = "DatosEmpresa"

        Dim dc As DataColumn
        For Each dc In Subdata.Columns
            Subdata.Rows(0).Item(dc.ColumnName) = CurrentRow(dc.ColumnName)
        Next

        ' The main record is saved before the logos, so a failure here leaves DtLogos unsaved.
        bren.Update(Subdata)

        If MBlnCambioLogo Then
            ' Cleared only after the update succeeds, so a failed save retries the logos on the
            ' next save.
            DtLogos = bren.Update(DtLogos)
            MBlnCambioLogo = False
        End If

        RecordsState = RecordsState.Normal
        Me.Cursor = Cursors.Default
        ' Reloads the logos from the database so the controls show what was actually stored.
        CargarLogos()
    End Sub

End Class
