' Builds the on-screen controls of a cellar diagram from tank data. DepositoBase keeps a tank's
' layout, capacity, lock state and wine rows. Each subclass creates its own control in its
' constructor, and ControlDeposito then copies the stored values and one Volumen per wine into
' that control and returns it. Deposito adds a text label, DepositoExtraInfo swaps the control for
' one showing measured variables, and Barrica uses a barrel-stack control. String comparisons in
' this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega

Public Class GeneralDepositos

    ''' <summary>
    ''' Only a boxed Integer is read, as an ARGB value; Nothing and any other type, including Long
    ''' or a numeric string, give White.
    ''' </summary>
    Public Shared Function ConvertToColor(ByVal value As Object) As Color
        If value Is Nothing Then Return Color.White
        If value.GetType Is GetType(Integer) Then
            Return Color.FromArgb(CType(value, Integer))
        End If

        Return Color.White
    End Function

    ''' <summary>
    ''' Control must be assigned by the subclass constructor before ControlDeposito is called, and
    ''' Vinos must not be Nothing, since both are used without checks.
    ''' </summary>
    Public MustInherit Class DepositoBase
        Public IDDeposito As String
        Public Color As Color
        Public Capacidad As Double
        Public X As Integer
        Public Y As Integer
        Public Ancho As Integer
        Public Alto As Integer
        Public Bloqueado As Boolean
        Public DescDeposito As String
        Public Control As CtrlDepositoBase
        Public Vinos As DataRow()

        Public Sub New(ByVal IDDeposito As String, ByVal Color As Color, ByVal Capacidad As Double, ByVal X As Integer, ByVal Y As Integer, ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Bloqueado As Boolean, ByVal VinosDeposito As DataRow(), Optional ByVal DescDeposito As String = "")

            Me.IDDeposito = IDDeposito
            Me.Color = Color
            Me.Capacidad = Capacidad
            Me.X = X
            Me.Y = Y
            Me.Ancho = Ancho
            Me.Alto = Alto
            Me.Bloqueado = Bloqueado
            Me.DescDeposito = DescDeposito
            Me.Vinos = VinosDeposito

        End Sub

        ''' <summary>
        ''' Copies the stored data onto Control and returns that same instance.
        ''' </summary>
        Public Overridable Function ControlDeposito() As CtrlDepositoBase
            Control.IDDeposito = Me.IDDeposito
            Control.Capacidad = Me.Capacidad

            ' A capacity of zero is replaced by the sum of the wines' Cantidad, e.g. rows of 500
            ' and 300 give 800.
            If Control.Capacidad = 0 Then
                For i As Integer = 0 To Vinos.Length - 1
                    Control.Capacidad += Vinos(i).Item("Cantidad")
                Next
            End If
            Dim LstVolumenes As Volumen()
            ReDim LstVolumenes(Vinos.Length - 1)
            Dim Colorvino As Color

            ' Each wine gets one Volumen, coloured by its own Win32 colour when present and
            ' otherwise by the tank colour.
            For i As Integer = 0 To Vinos.Length - 1
                Colorvino = Me.Color
                If Not (Vinos(i).IsNull("Color")) Then
                    Colorvino = System.Drawing.ColorTranslator.FromWin32(CInt(Vinos(i).Item("Color")))
                End If
                LstVolumenes(i) = New Volumen(CType(Vinos(i).Item("IDVino"), Guid), CDbl(Vinos(i).Item("Cantidad")), Colorvino, CStr(Vinos(i).Item("IDArticulo")))

            Next

            Control.Volumenes = LstVolumenes

            Control.Color = Me.Color
            Control.Name = Me.IDDeposito
            Control.Left = Me.X
            Control.Top = Me.Y
            Control.Width = Me.Ancho
            Control.Height = Me.Alto
            Control.Locked = Me.Bloqueado
            Return Control
        End Function
    End Class

    Public Class Deposito
        Inherits DepositoBase
        ''' <summary>
        ''' DescDeposito is not passed to the base constructor, so the base field stays empty and
        ''' the description goes to the control instead.
        ''' </summary>
        Public Sub New(ByVal IDDeposito As String, ByVal Color As Color, ByVal Capacidad As Double, ByVal X As Integer, ByVal Y As Integer, ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Bloqueado As Boolean, ByVal DescDeposito As String, ByVal VinosDeposito As DataRow())
            MyBase.New(IDDeposito, Color, Capacidad, X, Y, Ancho, Alto, Bloqueado, VinosDeposito)
            Control = New CtrlDeposito
            Control.DescDeposito = DescDeposito

            ' Builds the label body: each wine adds its article and, if present, its lot, with a
            ' blank line between wines, so rows A with lot L1 and B give the lines '', 'A', 'L1',
            ' '', 'B'. Estado is overwritten for each row, so the last wine decides it, and it is
            ' '-' when that wine has no state.
            For Each Vino As DataRow In Vinos

                If Len(Control.Text) > 0 Then Control.Text &= vbNewLine
                Control.Text &= vbNewLine & Vino("IDArticulo")
                If [Global].Length(Vino("Lote")) > 0 Then Control.Text &= vbNewLine & Vino("Lote")
                If [Global].Length(Nz(Vino("IdEstadoVino"), "")) > 0 Then Control.Estado = CType(Vino("IdEstadoVino"), String) Else Control.Estado = "-"

            Next

        End Sub

        ''' <summary>
        ''' Prefixes the name, capacity ('c: ') and occupied volume ('o: ') to the text built in the
        ''' constructor and appends the state; numbers use '#,0', so 12500.4 shows as 12,500 under a
        ''' culture with comma grouping.
        ''' </summary>
        Public Overrides Function ControlDeposito() As CtrlDepositoBase
            MyBase.ControlDeposito()
            Dim DescDeposito As String = Control.Name & vbNewLine & "c: " & Control.Capacidad.ToString("#,0") & vbNewLine & "o: " & Control.Ocuped.ToString("#,0")
            Control.Text = DescDeposito & Control.Text & vbNewLine & Control.Estado
            Return Control
        End Function
    End Class
    ''' <summary>
    ''' Tank shown with measured variables taken from a diagram configuration.
    ''' </summary>
    Public Class DepositoExtraInfo
        Inherits Deposito


#Region "Propiedades"

        ''' <summary>
        ''' Barras unless a constructor sets otherwise; it picks the control type in
        ''' ControlDeposito.
        ''' </summary>
        Private mVisualizacion As enumBdgVisualizacionDiagrama = enumBdgVisualizacionDiagrama.Barras

        Private mIDConfiguracion As Guid
        Public Property IDConfiguracion() As Guid
            Get
                Return mIDConfiguracion
            End Get
            Set(ByVal Value As Guid)
                mIDConfiguracion = Value
            End Set
        End Property

#End Region
        Private Const CN_InfoDepositoView As String = "vfrmBdgDiagramaConfiguracionVino"

        Public Sub New(ByVal IDDeposito As String, ByVal Color As Color, ByVal Capacidad As Double, ByVal X As Integer, ByVal Y As Integer, ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Bloqueado As Boolean, ByVal DescDeposito As String, ByVal IDConfiguracion As Guid, ByVal Visualizacion As enumBdgVisualizacionDiagrama, ByVal VinosDeposito As DataRow())
            MyBase.New(IDDeposito, Color, Capacidad, X, Y, Ancho, Alto, Bloqueado, DescDeposito, VinosDeposito)
            mVisualizacion = Visualizacion
            Me.IDConfiguracion = IDConfiguracion
        End Sub
        Public Sub New(ByVal IDDeposito As String, ByVal Color As Color, ByVal Capacidad As Double, ByVal X As Integer, ByVal Y As Integer, ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Bloqueado As Boolean, ByVal DescDeposito As String, ByVal IDConfiguracion As Guid, ByVal VinosDeposito As DataRow())
            ' Same as the full constructor with the visualisation fixed to Barras.
            Me.New(IDDeposito, Color, Capacidad, X, Y, Ancho, Alto, Bloqueado, DescDeposito, IDConfiguracion, enumBdgVisualizacionDiagrama.Barras, VinosDeposito)
        End Sub

        Public Overrides Function ControlDeposito() As CtrlDepositoBase
            ' Barras selects interior bars, Burbujas the plain bar control, and any other value
            ' keeps exterior bars.
            Dim ControlBarras As CtrlDepositoVariablesBase = New CtrlDepositoVariablesBarrasExteriores
            If mVisualizacion = enumBdgVisualizacionDiagrama.Barras Then
                ControlBarras = New CtrlDepositoVariablesBarrasInteriores
            ElseIf mVisualizacion = enumBdgVisualizacionDiagrama.Burbujas Then
                ControlBarras = New CtrlDepositoVariablesBarras
            End If
            ' The base call fills the Deposito control, whose properties are then copied onto the
            ' new control.
            Dim oControlBase As CtrlDepositoBase = MyBase.ControlDeposito
            ControlBarras = Clone(oControlBase, ControlBarras)
            Dim LabelMostrar As String = Me.Control.Text
            Dim Datos As DataTable = GetConfigInfo()
            ' Variables are set only when the configuration query returned rows, which requires
            ' exactly one wine in the tank.
            If Not (Datos Is Nothing) AndAlso Datos.Rows.Count > 0 Then
                LabelMostrar = Me.IDDeposito & vbNewLine
                Dim Variab As Variable() = New Variable() {}
                For Each oRow As DataRow In Datos.Rows
                    ' Grows the array by one per row; it starts empty, so UBound is -1 and the
                    ' first row lands at index 0. Null Maximo, Minimo and Valor become 0, and null
                    ' colours become Color.FromArgb(0).
                    ReDim Preserve Variab(UBound(Variab) + 1)
                    Variab(UBound(Variab)) = New Variable(CType(oRow.Item("Abreviatura"), String), CType(Nz(oRow.Item("Maximo"), 0), Double), CType(Nz(oRow.Item("Minimo"), 0), Double), CType(Nz(oRow.Item("Valor"), 0), Double), CType(oRow.Item("UdMedida"), String), Color.FromArgb(CInt(Nz(oRow.Item("ColorMinimo"), 0))), Color.FromArgb(CInt(Nz(oRow.Item("ColorMaximo"), 0))))
                Next
                ControlBarras.Variables = Variab
            End If
            ' Replaces the stored control, so later uses of Control see the variables control
            ' rather than the original.
            Me.Control = ControlBarras
            Return Me.Control
        End Function

        ''' <summary>
        ''' Copies every public writable instance property known on CtrlDepositoBase, inherited ones
        ''' included, from source to target; properties added only by derived control types are not
        ''' copied. WindowTarget is skipped, and that name test ignores case under Option Compare
        ''' Text.
        ''' </summary>
        Public Function Clone(ByVal controlToClone As CtrlDepositoBase, ByRef controlTarget As CtrlDepositoBase) As CtrlDepositoBase
            Dim otypeInfo As Type = GetType(CtrlDepositoBase)
            Dim oProperties() As System.Reflection.PropertyInfo = otypeInfo.GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            For Each oProperty As System.Reflection.PropertyInfo In oProperties
                If oProperty.CanWrite Then
                    If oProperty.Name <> "WindowTarget" Then
                        oProperty.SetValue(controlTarget, oProperty.GetValue(controlToClone, Nothing), Nothing)
                    End If
                End If
            Next

            Return controlTarget
        End Function

        ''' <summary>
        ''' Queries the configuration view for this configuration and the tank's single wine,
        ''' ordered by Orden; with zero or several wines it returns Nothing.
        ''' </summary>
        Private Function GetConfigInfo() As DataTable
            Dim FiltrarPor() As DataRow = Me.Vinos
            If Not (FiltrarPor Is Nothing) AndAlso FiltrarPor.Length = 1 Then
                Dim Oflt As New Filter
                Oflt.Add("IDConfiguracion", Me.IDConfiguracion)
                Oflt.Add("IDVino", FiltrarPor(0)("IDVino"))

                Return (New DataEngine).Filter(CN_InfoDepositoView, Oflt, Nothing, "Orden", False, False)
            End If
            Return Nothing
        End Function

    End Class

    ''' <summary>
    ''' Barrel stack drawn by a CtrlPilaBarricas control.
    ''' </summary>
    Public Class Barrica
        Inherits DepositoBase

        Public Base As Integer
        Public Altura As Integer
        Public Cima As Integer
        Public Disposicion As BusinessEnum.DiposicionBarrica
        Public Llenado As BusinessEnum.LlenadoBarrica
        Public Orientacion As BusinessEnum.OrientacionBarrica

        Public Sub New(ByVal IDDeposito As String, ByVal Color As Color, ByVal Capacidad As Double, ByVal X As Integer, ByVal Y As Integer, ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Bloqueado As Boolean, ByVal Base As Integer, ByVal Altura As Integer, ByVal Cima As Integer, ByVal Disposicion As BusinessEnum.DiposicionBarrica, ByVal Llenado As BusinessEnum.LlenadoBarrica, ByVal orientacion As BusinessEnum.OrientacionBarrica, ByVal VinosDeposito As DataRow())

            MyBase.New(IDDeposito, Color, Capacidad, X, Y, Ancho, Alto, Bloqueado, VinosDeposito)
            Me.Base = Base
            Me.Altura = Altura
            Me.Cima = Cima
            Me.Disposicion = Disposicion
            Me.Llenado = Llenado
            Me.Orientacion = orientacion

            Control = New CtrlPilaBarricas
            CType(Control, CtrlPilaBarricas).Base = Me.Base
            CType(Control, CtrlPilaBarricas).Altura = Me.Altura
            CType(Control, CtrlPilaBarricas).Cima = Me.Cima
            ' Zero dimensions fall back to 10 and 3 on the control only; the Base and Altura
            ' fields keep the values passed in.
            If CType(Control, CtrlPilaBarricas).Base = 0 Then CType(Control, CtrlPilaBarricas).Base = 10
            If CType(Control, CtrlPilaBarricas).Altura = 0 Then CType(Control, CtrlPilaBarricas).Altura = 3

            CType(Control, CtrlPilaBarricas).Disposicion = Me.Disposicion
            CType(Control, CtrlPilaBarricas).Llenado = Me.Llenado
            CType(Control, CtrlPilaBarricas).Orientacion = Me.Orientacion
        End Sub

        ''' <summary>
        ''' The label is just the tank name, replacing any text set earlier.
        ''' </summary>
        Public Overrides Function ControlDeposito() As CtrlDepositoBase
            MyBase.ControlDeposito()
            Control.Text = Control.Name
            Return Control
        End Function
    End Class

End Class
