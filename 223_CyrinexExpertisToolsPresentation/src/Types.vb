''' <summary>
''' Three classes that only hold data in public fields, with no validation and no behaviour beyond
''' storing values. StCita pairs a start and end DateTime with three strings. StActions gathers many
''' text, font, colour, position, image and image-mode settings. StPackages holds a name, an enabled
''' flag and an array of strings. Each class is filled either by a constructor that copies its
''' arguments into the matching fields, or, for StActions and StPackages, by a parameterless
''' constructor that leaves the fields at their defaults for the caller to set one by one.
''' </summary>
Public Class StCita
    Public HoraInicio As DateTime
    Public HoraFin As DateTime
    Public Sala As String
    Public Cliente As String
    Public Observaciones As String

    ''' <summary>
    ''' The two times are stored exactly as given. Nothing compares them, so HoraFin may be earlier
    ''' than or equal to HoraInicio, and the strings may be Nothing.
    ''' </summary>
    Public Sub New(ByVal HoraInicio As DateTime, ByVal HoraFin As DateTime, ByVal Sala As String, ByVal Cliente As String, ByVal Observaciones As String)
        Me.HoraInicio = HoraInicio
        Me.HoraFin = HoraFin
        Me.Sala = Sala
        Me.Cliente = Cliente
        Me.Observaciones = Observaciones
    End Sub
End Class
''' <summary>
''' Every setting is a public field, so any code holding an instance can change it after
''' construction. The two constructors differ only in which values the fields start with.
''' </summary>
Public Class StActions
    Public Type As Integer
    Public Path As String
    Public Secs As Integer
    ''' <summary>
    ''' The mode fields start at 1 or 3 only when the parameterless constructor is used. The full
    ''' constructor overwrites each of them with its argument, so a caller passing 0 gets 0, not
    ''' this default.
    ''' </summary>
    Public ImgSrcMode As Integer = 1
    Public ImgSrcWelcome As String
    Public ImgSrcWelcomeMode As Integer = 1
    Public ImgSrcBannerWelcome As String
    Public ImgSrcBannerWelcomeMode As Integer = 1
    Public ImgSrcCabecera As String
    Public ImgSrcCabeceraMode As Integer = 3
    Public FontTitleName As String
    Public FontTitleSize As Double
    Public FontTitleBold As Boolean = False
    Public FontTitleItalic As Boolean = False
    Public FontTitleUnderLine As Boolean = False
    Public FontTitleStrikeout As Boolean = False
    Public TitleColor As Integer
    Public TitleBackColor As Integer
    Public TitlePosition As Integer
    Public TimePages As Integer
    Public Title As String
    Public ImgSrcBannerPie As String
    Public ImgSrcBannerPieMode As Integer = 1
    Public ImgSrcPie As String
    Public ImgSrcPieMode As Integer = 3
    Public Pie As String
    Public FontPieName As String
    Public FontPieSize As Double
    Public FontPieBold As Boolean = False
    Public FontPieItalic As Boolean = False
    Public FontPieUnderLine As Boolean = False
    Public FontPieStrikeout As Boolean = False
    Public PieColor As Integer
    Public PiePosition As Integer
    Public PieBackColor As Integer
    Public FilterFromNow As Boolean
    Public NumberOfMeetings As Integer
    Public FontMeetingName As String
    Public FontMeetingSize As Double
    Public FontMeetingBold As Boolean = False
    Public FontMeetingItalic As Boolean = False
    Public FontMeetingUnderLine As Boolean = False
    Public FontMeetingStrikeout As Boolean = False
    Public MeetingColor As Integer
    Public TaskParColor As Integer
    Public TaskParImage As String
    Public TaskParImageMode As Integer = 3
    Public TaskImparColor As Integer
    Public TaskImparImage As String
    Public TaskImparImageMode As Integer = 3
    ''' <summary>
    ''' A new instance built with the parameterless constructor counts as activated unless the
    ''' caller sets this field to False.
    ''' </summary>
    Public Activated As Boolean = True
    Public ContBackColor As Integer
    Public ImgSrcCont As String
    Public ImgSrcContMode As Integer = 3
    Public ImgNoTask As String
    Public ImgNoTaskMode As Integer = 3

    ''' <summary>
    ''' After this constructor, the strings are Nothing and the numbers are 0. The exceptions are
    ''' the fields with initialisers above: the modes are 1 or 3, the style flags are False and
    ''' Activated is True.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameter order differs from the field order, so positional callers must follow this
    ''' list. For example, TitleColor is the 17th argument, not the position of its field. The title
    ''' text arrives as Titulo.
    ''' </summary>
    Public Sub New(ByVal Type As Integer, ByVal Path As String, ByVal Secs As Integer, _
    ByVal ImgSrcWelcome As String, ByVal ImgSrcBannerWelcome As String, _
    ByVal FontTitleName As String, ByVal FontTitleSize As Double, ByVal TimePages As Integer, _
    ByVal Titulo As String, ByVal FilterFromNow As Boolean, ByVal NumberOfMeetings As Integer, _
    ByVal FontMeetingName As String, ByVal FontMeetingSize As Double, ByVal Pie As String, _
    ByVal FontPieName As String, ByVal FontPieSize As Double, ByVal TitleColor As Integer, _
    ByVal PieColor As Integer, ByVal TitlePosition As Integer, ByVal PiePosition As Integer, _
    ByVal MeetingColor As Integer, ByVal TaskParColor As Integer, ByVal TaskImparColor As Integer, _
    ByVal ImgSrcWelcomeMode As Integer, ByVal ImgSrcBannerWelcomeMode As Integer, _
    ByVal ImgSrcCabecera As String, ByVal ImgSrcCabeceraMode As Integer, _
    ByVal ImgSrcBannerPie As String, ByVal ImgSrcBannerPieMode As Integer, _
    ByVal ImgSrcPie As String, ByVal ImgSrcPieMode As Integer, _
    ByVal TaskParImage As String, ByVal TaskParImageMode As Integer, _
    ByVal TaskImparImage As String, ByVal TaskImparImageMode As Integer, _
    ByVal Activated As Boolean, ByVal ImgSrcMode As Integer, _
    ByVal TitleBackColor As Integer, ByVal PieBackColor As Integer, _
    ByVal ContBackColor As Integer, ByVal ImgSrcCont As String, ByVal ImgSrcContMode As Integer, _
    ByVal FontTitleBold As Boolean, ByVal FontTitleItalic As Boolean, _
    ByVal FontTitleUnderLine As Boolean, ByVal FontTitleStrikeout As Boolean, _
    ByVal ImgNoTask As String, ByVal ImgNoTaskMode As Integer)
        Me.Type = Type
        Me.Path = Path
        Me.Secs = Secs
        Me.ImgSrcWelcome = ImgSrcWelcome
        Me.ImgSrcBannerWelcome = ImgSrcBannerWelcome

        Me.FontTitleName = FontTitleName
        Me.FontTitleSize = FontTitleSize
        Me.FontTitleBold = FontTitleBold
        Me.FontTitleItalic = FontTitleItalic
        Me.FontTitleUnderLine = FontTitleUnderLine
        Me.FontTitleStrikeout = FontTitleStrikeout
        Me.TimePages = TimePages
        ' The field is Title, but its parameter is Titulo; no parameter is named Title.
        Me.Title = Titulo
        Me.FilterFromNow = FilterFromNow
        Me.NumberOfMeetings = NumberOfMeetings
        Me.FontMeetingName = FontMeetingName
        Me.FontMeetingSize = FontMeetingSize
        ' The constructor has no parameters for the four meeting font style flags, so these four
        ' lines assign each field to itself. The flags keep their initial False.
        Me.FontMeetingBold = FontMeetingBold
        Me.FontMeetingItalic = FontMeetingItalic
        Me.FontMeetingUnderLine = FontMeetingUnderLine
        Me.FontMeetingStrikeout = FontMeetingStrikeout
        Me.Pie = Pie
        Me.FontPieName = FontPieName
        Me.FontPieSize = FontPieSize
        ' The same holds for the four footer font style flags: no parameter feeds them, so they
        ' stay False after this constructor.
        Me.FontPieBold = FontPieBold
        Me.FontPieItalic = FontPieItalic
        Me.FontPieUnderLine = FontPieUnderLine
        Me.FontPieStrikeout = FontPieStrikeout
        Me.TitleColor = TitleColor
        Me.PieColor = PieColor
        Me.TitlePosition = TitlePosition
        Me.PiePosition = PiePosition
        Me.MeetingColor = MeetingColor
        Me.TaskParColor = TaskParColor
        Me.TaskImparColor = TaskImparColor
        Me.ImgSrcWelcomeMode = ImgSrcWelcomeMode
        Me.ImgSrcBannerWelcomeMode = ImgSrcBannerWelcomeMode
        Me.ImgSrcCabecera = ImgSrcCabecera
        Me.ImgSrcCabeceraMode = ImgSrcCabeceraMode
        Me.ImgSrcBannerPie = ImgSrcBannerPie
        Me.ImgSrcBannerPieMode = ImgSrcBannerPieMode
        Me.ImgSrcPie = ImgSrcPie
        Me.ImgSrcPieMode = ImgSrcPieMode
        Me.TaskParImage = TaskParImage
        Me.TaskParImageMode = TaskParImageMode
        Me.TaskImparImage = TaskImparImage
        Me.TaskImparImageMode = TaskImparImageMode
        Me.Activated = Activated
        Me.ImgSrcMode = ImgSrcMode
        Me.TitleBackColor = TitleBackColor
        Me.PieBackColor = PieBackColor
        Me.ContBackColor = ContBackColor
        Me.ImgSrcCont = ImgSrcCont
        Me.ImgSrcContMode = ImgSrcContMode
        Me.ImgNoTask = ImgNoTask
        Me.ImgNoTaskMode = ImgNoTaskMode
    End Sub
End Class
Public Class StPackages
    Public Name As String
    Public Enabled As Boolean
    ''' <summary>
    ''' Nothing in this class limits or checks the array's length or contents. The parameterless
    ''' constructor leaves it Nothing.
    ''' </summary>
    Public PackageActions() As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' PackageActions stores the caller's array reference, since arrays are reference types. Later
    ''' changes the caller makes to that array's elements show through this instance, and the
    ''' reverse is also true.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal Enabled As Boolean, ByVal PackageActions() As String)
        Me.Name = Name
        Me.Enabled = Enabled
        Me.PackageActions = PackageActions
    End Sub
End Class
