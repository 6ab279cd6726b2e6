' Stores the list of presentation actions (images, videos, slide shows, Flash pages and task
' agendas) in an XML file named PresentationTasks.Config in the working directory, and builds the
' DataTables and fonts that the editing screens use. CheckXmlOptions must run first: it sets the
' shared path MyDirectory, creates an empty file when none exists and checks that the file parses.
' LoadActions then reads the file into an StActions array, SaveActions rewrites it from such an
' array, and LoadDtActions turns the array into a grid table. The other table builders return
' fixed lookup lists for type, text-position and image-mode combo boxes. Option Compare Text makes
' every = and Select Case string test in this file ignore case.
Option Compare Text

Imports System.Xml
Imports System.IO
Imports Cyrinex.Expertis.Engine.UI
Imports System.Drawing
Imports Cyrinex.Expertis.Engine.Global

''' <summary>
''' All members are Shared, so the class is used without instances, and the config path lives only
''' in the shared field MyDirectory.
''' </summary>
Public Class General
    ''' <summary>
    ''' These numeric values are what SaveActions writes into each Type element, what LoadActions
    ''' matches against, and what the Recurso and IDRecurso columns hold.
    ''' </summary>
    Public Enum ActionType
        Image = 0
        Movie = 1
        PPSX = 2
        Flash = 3
        Task = 4
        ' The names the actions' editor (FrmActions, CtrlAction) gives them.
        Video = Movie
        ''' <summary>
        ''' Each alias shares the number of the member it names, so PowerPoint is 2 and both Citas
        ''' and Agenda are 4, the same as Task.
        ''' </summary>
        PowerPoint = PPSX
        Citas = Task
        Agenda = Task
    End Enum
    ''' <summary>
    ''' Holds the full path of the config file, not a folder; it stays Nothing until CheckXmlOptions
    ''' has run, and every other XML method reads it.
    ''' </summary>
    Public Shared MyDirectory As String

#Region "XML Config"
    Public Shared Function CheckXmlOptions() As Boolean
        ' The path is built from the process working directory at the moment of the call, so the
        ' file's location follows whatever that directory is when this runs.
        MyDirectory = Environment.CurrentDirectory & "\PresentationTasks.Config"
        ' A missing file is replaced by one holding only an empty Configuration root, so a first
        ' run starts with no actions rather than failing.
        If Not File.Exists(MyDirectory) Then CreateXmlConfig()

        Dim doc As New XmlDocument()
        Try
            ' The document is loaded only to prove it parses and is then discarded; LoadActions
            ' loads the file again on its own.
            doc.Load(MyDirectory)
        Catch ex As Exception
            ' On a parse or read error the user sees an exclamation message with the exception
            ' text, and False tells the caller not to go on and load actions.
            ExpertisApp.GenerateMessage("ERROR: |.|Revise el fichero de configuración PresentacionTasks.Config", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ex.Message, vbCrLf)
            Return False
        End Try
        Return True
    End Function

    Public Shared Sub CreateXmlConfig()
        ' The StreamWriter constructor creates the file or overwrites an existing one, so whatever
        ' the file held before is lost.
        Dim writer As New StreamWriter(MyDirectory)
        ' The root opened here and closed on the next line is the element that LoadActions and
        ' SaveActions take as DocumentElement.
        writer.WriteLine("<Configuration>")
        writer.Write("</Configuration>")
        writer.Close()
    End Sub

    Public Shared Sub DeleteXmlConfig()
        ' File.Delete does nothing when the file is already absent, so this can be called whether
        ' or not CreateXmlConfig ran before.
        File.Delete(MyDirectory)
    End Sub

    Public Shared Function LoadActions() As StActions()
        Dim doc As New XmlDocument()
        ' Load is not wrapped in a Try here, so a missing or malformed file throws to the caller;
        ' CheckXmlOptions is what guards against that.
        doc.Load(MyDirectory)

        Dim docSt As XmlNode = doc.DocumentElement

        ' The array gets one slot per child of the root, so a file holding only the empty root
        ' gives Dim ActionArray(-1), a zero-length array, and an empty result.
        Dim ActionArray(docSt.ChildNodes.Count - 1) As StActions
        Dim Action As StActions
        Dim iMax As Integer = 0
        ' The element names Action0, Action1 and so on are ignored; an action's place in the
        ' result is its place in the document.
        For Each node As XmlNode In docSt.ChildNodes
            ' A fresh StActions per action means fields whose elements are absent keep their
            ' default values and nothing carries over from the action before.
            Action = New StActions
            For Each Child As XmlNode In node.ChildNodes
                ' The first child element named Type picks the branch, and it is looked up again
                ' for every child; stored text such as 4 matches Task, and child names not listed
                ' in the chosen branch are skipped. An action element without Type makes
                ' node("Type") Nothing, so reading its InnerText throws.
                Select Case node("Type").InnerText
                    Case ActionType.Task
                        ' ChildNodes(0) is the text inside the element; an empty element has no
                        ' child, so only the names guarded with IsNot Nothing (FontTitleName,
                        ' ImgSrcBannerWelcome, Title, FontMeetingName, FontPieName, Pie) may be
                        ' empty, while every other element read here must hold text.
                        If Child.Name = "Type" Then Action.Type = Child.ChildNodes(0).InnerText
                        If Child.Name = "Path" Then Action.Path = Child.ChildNodes(0).InnerText
                        ' The text is assigned to the field as it stands, so its conversion
                        ' depends on the declared type of the StActions member.
                        If Child.Name = "Secs" Then Action.Secs = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontTitleName" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.FontTitleName = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontTitleSize" Then Action.FontTitleSize = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontTitleBold" Then Action.FontTitleBold = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontTitleItalic" Then Action.FontTitleItalic = Child.ChildNodes(0).InnerText
                        ' SaveActions writes this element as FontTitleUnderLine; Option Compare
                        ' Text makes the comparison ignore case, so the two spellings match.
                        If Child.Name = "FontTitleUnderline" Then Action.FontTitleUnderLine = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontTitleStrikeout" Then Action.FontTitleStrikeout = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcBannerWelcome" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.ImgSrcBannerWelcome = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcBannerWelcomeMode" Then Action.ImgSrcBannerWelcomeMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "TimePages" Then Action.TimePages = Child.ChildNodes(0).InnerText
                        If Child.Name = "Title" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.Title = Child.ChildNodes(0).InnerText
                        If Child.Name = "FilterFromNow" Then Action.FilterFromNow = Child.ChildNodes(0).InnerText
                        If Child.Name = "NumberOfMeetings" Then Action.NumberOfMeetings = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingName" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.FontMeetingName = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingSize" Then Action.FontMeetingSize = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingBold" Then Action.FontMeetingBold = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingItalic" Then Action.FontMeetingItalic = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingUnderLine" Then Action.FontMeetingUnderLine = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontMeetingStrikeout" Then Action.FontMeetingStrikeout = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieName" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.FontPieName = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieSize" Then Action.FontPieSize = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieBold" Then Action.FontPieBold = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieItalic" Then Action.FontPieItalic = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieUnderLine" Then Action.FontPieUnderLine = Child.ChildNodes(0).InnerText
                        If Child.Name = "FontPieStrikeout" Then Action.FontPieStrikeout = Child.ChildNodes(0).InnerText
                        If Child.Name = "Pie" AndAlso Child.ChildNodes(0) IsNot Nothing Then Action.Pie = Child.ChildNodes(0).InnerText
                        If Child.Name = "TitleColor" Then Action.TitleColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "TitleBackColor" Then Action.TitleBackColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "PieColor" Then Action.PieColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "PieBackColor" Then Action.PieBackColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "TitlePosition" Then Action.TitlePosition = Child.ChildNodes(0).InnerText
                        If Child.Name = "PiePosition" Then Action.PiePosition = Child.ChildNodes(0).InnerText
                        If Child.Name = "MeetingColor" Then Action.MeetingColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "TaskParColor" Then Action.TaskParColor = Child.ChildNodes(0).InnerText
                        ' The even and odd entries of the task list each have their own color,
                        ' image and image mode, stored under the Par and Impar names.
                        If Child.Name = "TaskParImage" Then Action.TaskParImage = Child.ChildNodes(0).InnerText
                        If Child.Name = "TaskParImageMode" Then Action.TaskParImageMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "TaskImparColor" Then Action.TaskImparColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "TaskImparImage" Then Action.TaskImparImage = Child.ChildNodes(0).InnerText
                        If Child.Name = "TaskImparImageMode" Then Action.TaskImparImageMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcBannerPie" Then Action.ImgSrcBannerPie = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcBannerPieMode" Then Action.ImgSrcBannerPieMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcPie" Then Action.ImgSrcPie = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcPieMode" Then Action.ImgSrcPieMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcCabecera" Then Action.ImgSrcCabecera = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcCabeceraMode" Then Action.ImgSrcCabeceraMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "Activated" Then Action.Activated = Child.ChildNodes(0).InnerText
                        If Child.Name = "ContBackColor" Then Action.ContBackColor = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcCont" Then Action.ImgSrcCont = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcContMode" Then Action.ImgSrcContMode = Child.ChildNodes(0).InnerText
                        ' The element is named ImgSrcNoTask in the file but fills the field
                        ' ImgNoTask, and the mode below fills ImgNoTaskMode.
                        If Child.Name = "ImgSrcNoTask" Then Action.ImgNoTask = Child.ChildNodes(0).InnerText
                        If Child.Name = "ImgSrcNoTaskMode" Then Action.ImgNoTaskMode = Child.ChildNodes(0).InnerText
                    ' Flash actions keep only type, path, seconds and activated flag, the same
                    ' fields SaveActions writes for them.
                    Case ActionType.Flash
                        If Child.Name = "Type" Then Action.Type = Child.ChildNodes(0).InnerText
                        If Child.Name = "Path" Then Action.Path = Child.ChildNodes(0).InnerText
                        If Child.Name = "Secs" Then Action.Secs = Child.ChildNodes(0).InnerText
                        If Child.Name = "Activated" Then Action.Activated = Child.ChildNodes(0).InnerText
                    Case ActionType.Image
                        If Child.Name = "Type" Then Action.Type = Child.ChildNodes(0).InnerText
                        If Child.Name = "Path" Then Action.Path = Child.ChildNodes(0).InnerText
                        If Child.Name = "Secs" Then Action.Secs = Child.ChildNodes(0).InnerText
                        ' ImgSrcMode is read only for images, matching SaveActions, which writes
                        ' it only when the type is Image.
                        If Child.Name = "ImgSrcMode" Then Action.ImgSrcMode = Child.ChildNodes(0).InnerText
                        If Child.Name = "Activated" Then Action.Activated = Child.ChildNodes(0).InnerText
                    ' Movies read no Secs, in step with SaveActions, which never writes Secs for
                    ' the Movie type.
                    Case ActionType.Movie
                        If Child.Name = "Type" Then Action.Type = Child.ChildNodes(0).InnerText
                        If Child.Name = "Path" Then Action.Path = Child.ChildNodes(0).InnerText
                        If Child.Name = "Activated" Then Action.Activated = Child.ChildNodes(0).InnerText
                    Case ActionType.PPSX
                        If Child.Name = "Type" Then Action.Type = Child.ChildNodes(0).InnerText
                        If Child.Name = "Path" Then Action.Path = Child.ChildNodes(0).InnerText
                        If Child.Name = "Secs" Then Action.Secs = Child.ChildNodes(0).InnerText
                        If Child.Name = "Activated" Then Action.Activated = Child.ChildNodes(0).InnerText
                End Select
            Next
            ' iMax counts actions in document order, so it never exceeds the slots sized from the
            ' same ChildNodes collection.
            ActionArray(iMax) = Action
            iMax += 1
        Next
        Return ActionArray
    End Function

    Public Shared Sub SaveActions(ByVal Actions As StActions())
        ' The file is rebuilt from an empty root, so actions removed from the array disappear from
        ' disk; until doc.Save runs at the end, the file holds only that empty root.
        DeleteXmlConfig()
        CreateXmlConfig()

        Dim doc As New XmlDocument
        ' Loading the freshly written file gives a document whose Configuration root can take the
        ' new action elements.
        doc.Load(MyDirectory)

        Dim ActionNumber As Integer = 0
        Dim docSt As XmlNode = doc.DocumentElement

        For Each Action As StActions In Actions
            ' Elements are named Action0, Action1 and so on by their position in the array;
            ' LoadActions relies on that order, not on the names.
            Dim ActionElement As XmlElement = doc.CreateElement("Action" & ActionNumber)
            docSt.AppendChild(ActionElement)

            Dim Type As XmlElement = doc.CreateElement("Type")
            ' The type is stored as the numeric text of its enum value, such as 4 for a task,
            ' which is what LoadActions compares against.
            Type.InnerText = Action.Type
            ActionElement.AppendChild(Type)

            Dim Activated As XmlElement = doc.CreateElement("Activated")
            Activated.InnerText = Action.Activated
            ActionElement.AppendChild(Activated)

            ' Tasks have no file path, so only the other four types get a Path element.
            If Action.Type <> ActionType.Task Then
                Dim Path As XmlElement = doc.CreateElement("Path")
                Path.InnerText = Action.Path
                ActionElement.AppendChild(Path)
            End If

            ' Every type except Movie gets Secs, tasks included, and the Movie branch of
            ' LoadActions does not look for it.
            If Action.Type <> ActionType.Movie Then
                Dim Secs As XmlElement = doc.CreateElement("Secs")
                Secs.InnerText = Action.Secs
                ActionElement.AppendChild(Secs)
            End If

            ' Only images store a display mode for their picture.
            If Action.Type = ActionType.Image Then
                Dim ImgSrcMode As XmlElement = doc.CreateElement("ImgSrcMode")
                ImgSrcMode.InnerText = Action.ImgSrcMode
                ActionElement.AppendChild(ImgSrcMode)
            End If

            ' Task settings come in optional groups, written only when their text has a Length
            ' above zero or their color is non-zero, and in always-written items; an omitted
            ' element leaves the matching field at its default when LoadActions reads the file
            ' back.
            If Action.Type = ActionType.Task Then
                'Titulo 
                If Length(Action.Title) > 0 Then
                    'Texto Titulo
                    Dim Title As XmlElement = doc.CreateElement("Title")
                    ' The title's font, colour and position are saved only alongside a non-empty
                    ' title, so clearing the title also drops all of them from the file.
                    Title.InnerText = Action.Title
                    ActionElement.AppendChild(Title)

                    Dim FontTitleName As XmlElement = doc.CreateElement("FontTitleName")
                    FontTitleName.InnerText = Action.FontTitleName
                    ActionElement.AppendChild(FontTitleName)

                    Dim FontTitleSize As XmlElement = doc.CreateElement("FontTitleSize")
                    FontTitleSize.InnerText = Action.FontTitleSize
                    ActionElement.AppendChild(FontTitleSize)

                    Dim FontTitleBold As XmlElement = doc.CreateElement("FontTitleBold")
                    FontTitleBold.InnerText = Action.FontTitleBold
                    ActionElement.AppendChild(FontTitleBold)

                    Dim FontTitleItalic As XmlElement = doc.CreateElement("FontTitleItalic")
                    FontTitleItalic.InnerText = Action.FontTitleItalic
                    ActionElement.AppendChild(FontTitleItalic)

                    Dim FontTitleUnderLine As XmlElement = doc.CreateElement("FontTitleUnderLine")
                    FontTitleUnderLine.InnerText = Action.FontTitleUnderLine
                    ActionElement.AppendChild(FontTitleUnderLine)

                    Dim FontTitleStrikeout As XmlElement = doc.CreateElement("FontTitleStrikeout")
                    FontTitleStrikeout.InnerText = Action.FontTitleStrikeout
                    ActionElement.AppendChild(FontTitleStrikeout)

                    Dim TitleColor As XmlElement = doc.CreateElement("TitleColor")
                    TitleColor.InnerText = Action.TitleColor
                    ActionElement.AppendChild(TitleColor)

                    Dim TitlePosition As XmlElement = doc.CreateElement("TitlePosition")
                    TitlePosition.InnerText = Action.TitlePosition
                    ActionElement.AppendChild(TitlePosition)
                End If

                'Color Fondo Titulo
                If Action.TitleBackColor <> 0 Then
                    ' A zero background colour is never written, so it reads back as the field's
                    ' default.
                    Dim TitleBackColor As XmlElement = doc.CreateElement("TitleBackColor")
                    TitleBackColor.InnerText = Action.TitleBackColor
                    ActionElement.AppendChild(TitleBackColor)
                End If

                'Imagen Cabecera
                If Length(Action.ImgSrcCabecera) > 0 Then
                    ' An image path is always saved together with its mode, and neither is written
                    ' without the path.
                    Dim ImgSrcCabecera As XmlElement = doc.CreateElement("ImgSrcCabecera")
                    ImgSrcCabecera.InnerText = Action.ImgSrcCabecera
                    ActionElement.AppendChild(ImgSrcCabecera)

                    Dim ImgSrcCabeceraMode As XmlElement = doc.CreateElement("ImgSrcCabeceraMode")
                    ImgSrcCabeceraMode.InnerText = Action.ImgSrcCabeceraMode
                    ActionElement.AppendChild(ImgSrcCabeceraMode)
                End If

                If Length(Action.ImgSrcBannerWelcome) > 0 Then
                    Dim ImgSrcBannerWelcome As XmlElement = doc.CreateElement("ImgSrcBannerWelcome")
                    ImgSrcBannerWelcome.InnerText = Action.ImgSrcBannerWelcome
                    ActionElement.AppendChild(ImgSrcBannerWelcome)

                    Dim ImgSrcBannerWelcomeMode As XmlElement = doc.CreateElement("ImgSrcBannerWelcomeMode")
                    ImgSrcBannerWelcomeMode.InnerText = Action.ImgSrcBannerWelcomeMode
                    ActionElement.AppendChild(ImgSrcBannerWelcomeMode)
                End If

                'Pie
                If Length(Action.Pie) > 0 Then
                    'Texto Pie
                    Dim Pie As XmlElement = doc.CreateElement("Pie")
                    ' The footer's font, colour and position follow the same rule as the title:
                    ' they are saved only when footer text exists.
                    Pie.InnerText = Action.Pie
                    ActionElement.AppendChild(Pie)

                    Dim FontPieSize As XmlElement = doc.CreateElement("FontPieSize")
                    ' Element order inside an action does not matter, since LoadActions matches
                    ' each child by its name.
                    FontPieSize.InnerText = Action.FontPieSize
                    ActionElement.AppendChild(FontPieSize)

                    Dim FontPieName As XmlElement = doc.CreateElement("FontPieName")
                    FontPieName.InnerText = Action.FontPieName
                    ActionElement.AppendChild(FontPieName)

                    Dim FontPieBold As XmlElement = doc.CreateElement("FontPieBold")
                    FontPieBold.InnerText = Action.FontPieBold
                    ActionElement.AppendChild(FontPieBold)

                    Dim FontPieItalic As XmlElement = doc.CreateElement("FontPieItalic")
                    FontPieItalic.InnerText = Action.FontPieItalic
                    ActionElement.AppendChild(FontPieItalic)

                    Dim FontPieUnderLine As XmlElement = doc.CreateElement("FontPieUnderLine")
                    FontPieUnderLine.InnerText = Action.FontPieUnderLine
                    ActionElement.AppendChild(FontPieUnderLine)

                    Dim FontPieStrikeout As XmlElement = doc.CreateElement("FontPieStrikeout")
                    FontPieStrikeout.InnerText = Action.FontPieStrikeout
                    ActionElement.AppendChild(FontPieStrikeout)

                    Dim PieColor As XmlElement = doc.CreateElement("PieColor")
                    PieColor.InnerText = Action.PieColor
                    ActionElement.AppendChild(PieColor)

                    Dim PiePosition As XmlElement = doc.CreateElement("PiePosition")
                    PiePosition.InnerText = Action.PiePosition
                    ActionElement.AppendChild(PiePosition)
                End If

                'Color Fondo Pie
                If Action.PieBackColor <> 0 Then
                    ' As with the title, a zero footer background colour is left out of the file.
                    Dim PieBackColor As XmlElement = doc.CreateElement("PieBackColor")
                    PieBackColor.InnerText = Action.PieBackColor
                    ActionElement.AppendChild(PieBackColor)
                End If

                If Length(Action.ImgSrcPie) > 0 Then
                    ' The footer image and the footer banner below are separate pairs of path and
                    ' mode, each written only when its path is set.
                    Dim ImgSrcPie As XmlElement = doc.CreateElement("ImgSrcPie")
                    ImgSrcPie.InnerText = Action.ImgSrcPie
                    ActionElement.AppendChild(ImgSrcPie)

                    Dim ImgSrcPieMode As XmlElement = doc.CreateElement("ImgSrcPieMode")
                    ImgSrcPieMode.InnerText = Action.ImgSrcPieMode
                    ActionElement.AppendChild(ImgSrcPieMode)
                End If

                If Length(Action.ImgSrcBannerPie) > 0 Then
                    Dim ImgSrcBannerPie As XmlElement = doc.CreateElement("ImgSrcBannerPie")
                    ImgSrcBannerPie.InnerText = Action.ImgSrcBannerPie
                    ActionElement.AppendChild(ImgSrcBannerPie)

                    Dim ImgSrcBannerPieMode As XmlElement = doc.CreateElement("ImgSrcBannerPieMode")
                    ImgSrcBannerPieMode.InnerText = Action.ImgSrcBannerPieMode
                    ActionElement.AppendChild(ImgSrcBannerPieMode)
                End If

                If Length(Action.ImgNoTask) > 0 Then
                    ' The image shown when there are no tasks is written under ImgSrcNoTask, the
                    ' name LoadActions reads back into ImgNoTask.
                    Dim ImgSrcNoTask As XmlElement = doc.CreateElement("ImgSrcNoTask")
                    ImgSrcNoTask.InnerText = Action.ImgNoTask
                    ActionElement.AppendChild(ImgSrcNoTask)

                    Dim ImgSrcNoTaskMode As XmlElement = doc.CreateElement("ImgSrcNoTaskMode")
                    ImgSrcNoTaskMode.InnerText = Action.ImgNoTaskMode
                    ActionElement.AppendChild(ImgSrcNoTaskMode)
                End If

                Dim TimePages As XmlElement = doc.CreateElement("TimePages")
                ' From here on the page time, the time filter, the number of meetings and the
                ' meeting font and colors are written for every task, whether or not they were
                ' changed.
                TimePages.InnerText = Action.TimePages
                ActionElement.AppendChild(TimePages)


                Dim FilterFromNow As XmlElement = doc.CreateElement("FilterFromNow")
                FilterFromNow.InnerText = Action.FilterFromNow
                ActionElement.AppendChild(FilterFromNow)

                Dim NumberOfMeetings As XmlElement = doc.CreateElement("NumberOfMeetings")
                NumberOfMeetings.InnerText = Action.NumberOfMeetings
                ActionElement.AppendChild(NumberOfMeetings)

                Dim FontMeetingName As XmlElement = doc.CreateElement("FontMeetingName")
                FontMeetingName.InnerText = Action.FontMeetingName
                ActionElement.AppendChild(FontMeetingName)

                Dim FontMeetingSize As XmlElement = doc.CreateElement("FontMeetingSize")
                FontMeetingSize.InnerText = Action.FontMeetingSize
                ActionElement.AppendChild(FontMeetingSize)

                Dim FontMeetingBold As XmlElement = doc.CreateElement("FontMeetingBold")
                FontMeetingBold.InnerText = Action.FontMeetingBold
                ActionElement.AppendChild(FontMeetingBold)

                Dim FontMeetingItalic As XmlElement = doc.CreateElement("FontMeetingItalic")
                FontMeetingItalic.InnerText = Action.FontMeetingItalic
                ActionElement.AppendChild(FontMeetingItalic)

                Dim FontMeetingUnderLine As XmlElement = doc.CreateElement("FontMeetingUnderLine")
                FontMeetingUnderLine.InnerText = Action.FontMeetingUnderLine
                ActionElement.AppendChild(FontMeetingUnderLine)

                Dim FontMeetingStrikeout As XmlElement = doc.CreateElement("FontMeetingStrikeout")
                FontMeetingStrikeout.InnerText = Action.FontMeetingStrikeout
                ActionElement.AppendChild(FontMeetingStrikeout)

                Dim MeetingColor As XmlElement = doc.CreateElement("MeetingColor")
                MeetingColor.InnerText = Action.MeetingColor
                ActionElement.AppendChild(MeetingColor)

                Dim TaskParColor As XmlElement = doc.CreateElement("TaskParColor")
                ' Both list-row colors are always stored, while their images below are stored only
                ' when a path is present.
                TaskParColor.InnerText = Action.TaskParColor
                ActionElement.AppendChild(TaskParColor)

                Dim TaskImparColor As XmlElement = doc.CreateElement("TaskImparColor")
                TaskImparColor.InnerText = Action.TaskImparColor
                ActionElement.AppendChild(TaskImparColor)

                If Length(Action.TaskParImage) > 0 Then
                    Dim TaskParImage As XmlElement = doc.CreateElement("TaskParImage")
                    TaskParImage.InnerText = Action.TaskParImage
                    ActionElement.AppendChild(TaskParImage)

                    Dim TaskParImageMode As XmlElement = doc.CreateElement("TaskParImageMode")
                    TaskParImageMode.InnerText = Action.TaskParImageMode
                    ActionElement.AppendChild(TaskParImageMode)
                End If

                If Length(Action.TaskImparImage) > 0 Then
                    Dim TaskImparImage As XmlElement = doc.CreateElement("TaskImparImage")
                    TaskImparImage.InnerText = Action.TaskImparImage
                    ActionElement.AppendChild(TaskImparImage)

                    Dim TaskImparImageMode As XmlElement = doc.CreateElement("TaskImparImageMode")
                    TaskImparImageMode.InnerText = Action.TaskImparImageMode
                    ActionElement.AppendChild(TaskImparImageMode)
                End If

                'Backcolor Citas
                If Action.ContBackColor <> 0 Then
                    ' The background colour of the task content area is written only when it is
                    ' non-zero.
                    Dim ContBackColor As XmlElement = doc.CreateElement("ContBackColor")
                    ContBackColor.InnerText = Action.ContBackColor
                    ActionElement.AppendChild(ContBackColor)
                End If

                If Length(Action.ImgSrcCont) > 0 Then
                    ' The content area's image and its mode are stored as a pair, like the other
                    ' images.
                    Dim ImgSrcCont As XmlElement = doc.CreateElement("ImgSrcCont")
                    ImgSrcCont.InnerText = Action.ImgSrcCont
                    ActionElement.AppendChild(ImgSrcCont)

                    Dim ImgSrcContMode As XmlElement = doc.CreateElement("ImgSrcContMode")
                    ImgSrcContMode.InnerText = Action.ImgSrcContMode
                    ActionElement.AppendChild(ImgSrcContMode)
                End If
            End If

            ' The counter moves on after each action, giving the next element name in sequence.
            ActionNumber += 1
        Next
        ' One Save writes the whole document, replacing the empty root left on disk at the start.
        doc.Save(MyDirectory)
    End Sub

    ''' <summary>
    ''' Returns Nothing for a Nothing or empty array, so callers must check the result before
    ''' binding it to a grid.
    ''' </summary>
    Public Shared Function LoadDtActions(ByVal Actions As StActions()) As DataTable
        If Actions IsNot Nothing AndAlso Actions.Length > 0 Then
            Dim dtActions As DataTable = GenerateDataTableActions()
            Dim ActionNumber As Integer = 0
            Dim dr As DataRow

            For Each Action As StActions In Actions
                dr = dtActions.NewRow
                ' IDOrden is the 1-based position in the array, so the first action shows as 1.
                dr("IDOrden") = ActionNumber + 1
                dr("Recurso") = Action.Type
                ' Task rows leave Path and Fichero as DBNull, since tasks carry no file.
                If Action.Type <> ActionType.Task Then
                    dr("Path") = Action.Path
                    ' Fichero is the text after the last backslash; for C:\media\intro.mp4 the
                    ' backslash index plus one gives intro.mp4, and a path with no backslash gives
                    ' -1 + 1 = 0, which keeps the whole path.
                    dr("Fichero") = Action.Path.Substring(Action.Path.LastIndexOf("\") + 1)
                End If
                ' Secs and Activated are set for every type, movies included, and must convert to
                ' the Int32 and Boolean column types.
                dr("Secs") = Action.Secs
                dr("Activated") = Action.Activated
                ActionNumber += 1
                dtActions.Rows.Add(dr)
            Next
            ' AcceptChanges marks every row as Unchanged, so later edits in the grid show up
            ' through the row states.
            dtActions.AcceptChanges()
            Return dtActions
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the empty schema that LoadDtActions fills: order, resource type, full path, file
    ''' name, seconds and activated flag.
    ''' </summary>
    Private Shared Function GenerateDataTableActions() As DataTable
        Dim dtActions As New DataTable
        dtActions.TableName = "Actions"
        dtActions.Columns.Add("IDOrden", GetType(Int32))
        dtActions.Columns.Add("Recurso", GetType(Int32))
        dtActions.Columns.Add("Path", GetType(String))
        dtActions.Columns.Add("Fichero", GetType(String))
        dtActions.Columns.Add("Secs", GetType(Int32))
        dtActions.Columns.Add("Activated", GetType(Boolean))
        Return dtActions
    End Function

    ''' <summary>
    ''' Gives one row per distinct action type, five in all; the aliases add no rows because they
    ''' share these values, and the rows run Image, Movie, Flash, PPSX, Task rather than in numeric
    ''' order.
    ''' </summary>
    Public Shared Function GetActionTypesDatatable() As DataTable
        Dim dtType As New DataTable
        dtType.TableName = "ActionTypes"
        dtType.Columns.Add("IDRecurso", GetType(Int32))
        dtType.Columns.Add("DescRecurso", GetType(String))

        Dim drType As DataRow
        drType = dtType.NewRow
        drType("IDRecurso") = ActionType.Image
        ' Each description goes through ExpertisApp.Traslate, while IDRecurso keeps the raw enum
        ' number that matches the Recurso column of the actions table.
        drType("DescRecurso") = ExpertisApp.Traslate("Imagen")
        dtType.Rows.Add(drType)

        drType = dtType.NewRow
        drType("IDRecurso") = ActionType.Movie
        drType("DescRecurso") = ExpertisApp.Traslate("Película")
        dtType.Rows.Add(drType)

        drType = dtType.NewRow
        drType("IDRecurso") = ActionType.Flash
        drType("DescRecurso") = ExpertisApp.Traslate("Web Flash")
        dtType.Rows.Add(drType)

        drType = dtType.NewRow
        drType("IDRecurso") = ActionType.PPSX
        drType("DescRecurso") = ExpertisApp.Traslate("Office PPSX")
        dtType.Rows.Add(drType)

        drType = dtType.NewRow
        drType("IDRecurso") = ActionType.Task
        drType("DescRecurso") = ExpertisApp.Traslate("Citas")
        dtType.Rows.Add(drType)

        dtType.AcceptChanges()
        Return dtType
    End Function

    ''' <summary>
    ''' Lists all nine ContentAlignment values with Spanish captions, so a stored position such as
    ''' TitlePosition can be picked from a combo box.
    ''' </summary>
    Public Shared Function GetPositionTextDatatable() As DataTable
        Dim dtPosition As New DataTable
        dtPosition.TableName = "TextAlignments"
        dtPosition.Columns.Add("Position", GetType(Int32))
        dtPosition.Columns.Add("DescPosition", GetType(String))

        Dim drPos As DataRow
        drPos = dtPosition.NewRow
        ' The enum value goes into an Int32 column, so a stored position is this integer rather
        ' than the alignment's name.
        drPos("Position") = ContentAlignment.TopLeft
        drPos("DescPosition") = "Superior-Izquierda"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.TopCenter
        drPos("DescPosition") = "Superior-Centro"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.TopRight
        drPos("DescPosition") = "Superior-Derecha"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.MiddleLeft
        drPos("DescPosition") = "Centro-Izquierda"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.MiddleCenter
        drPos("DescPosition") = "Centro-Centro"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.MiddleRight
        drPos("DescPosition") = "Centro-Derecha"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.BottomLeft
        drPos("DescPosition") = "Inferior-Izquierda"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.BottomCenter
        drPos("DescPosition") = "Inferior-Centro"
        dtPosition.Rows.Add(drPos)

        drPos = dtPosition.NewRow
        drPos("Position") = ContentAlignment.BottomRight
        drPos("DescPosition") = "Inferior-Derecha"
        dtPosition.Rows.Add(drPos)

        ' No AcceptChanges call comes before the return, so these rows keep the Added row state.
        Return dtPosition
    End Function

    ''' <summary>
    ''' Offers the five PictureBoxSizeMode values, the modes for controls that show an image inside
    ''' a picture box.
    ''' </summary>
    Public Shared Function GetImageModePicDatatable() As DataTable
        Dim dtImageMode As New DataTable
        dtImageMode.Columns.Add("Mode", GetType(Int32))
        dtImageMode.Columns.Add("DescMode", GetType(String))

        Dim drImgMode As DataRow
        drImgMode = dtImageMode.NewRow
        ' The Mode column holds the integer value of the enum, which is the form in which the
        ' image-mode fields are compared and stored.
        drImgMode("Mode") = Windows.Forms.PictureBoxSizeMode.Normal
        drImgMode("DescMode") = "Normal"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.PictureBoxSizeMode.CenterImage
        drImgMode("DescMode") = "Imagen Centrada"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.PictureBoxSizeMode.AutoSize
        drImgMode("DescMode") = "Tamaño Automático"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.PictureBoxSizeMode.StretchImage
        drImgMode("DescMode") = "Imagen Expandida"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.PictureBoxSizeMode.Zoom
        drImgMode("DescMode") = "Modo Zoom"
        dtImageMode.Rows.Add(drImgMode)

        dtImageMode.AcceptChanges()
        Return dtImageMode
    End Function

    ''' <summary>
    ''' Offers the five ImageLayout values, the layouts for images drawn as a control's background,
    ''' as opposed to the picture-box modes above.
    ''' </summary>
    Public Shared Function GetImageModeOtherDatatable() As DataTable
        Dim dtImageMode As New DataTable
        dtImageMode.Columns.Add("Mode", GetType(Int32))
        dtImageMode.Columns.Add("DescMode", GetType(String))

        Dim drImgMode As DataRow
        drImgMode = dtImageMode.NewRow
        ' Center comes first here, so a combo box bound to this table shows it at the top even
        ' though None has the lower value.
        drImgMode("Mode") = Windows.Forms.ImageLayout.Center
        drImgMode("DescMode") = "Centrado"
        dtImageMode.Rows.Add(drImgMode)


        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.ImageLayout.None
        drImgMode("DescMode") = "Ninguno"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.ImageLayout.Stretch
        drImgMode("DescMode") = "Expandido"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.ImageLayout.Tile
        drImgMode("DescMode") = "Mosaico"
        dtImageMode.Rows.Add(drImgMode)

        drImgMode = dtImageMode.NewRow
        drImgMode("Mode") = Windows.Forms.ImageLayout.Zoom
        drImgMode("DescMode") = "Zoom"
        dtImageMode.Rows.Add(drImgMode)

        dtImageMode.AcceptChanges()
        Return dtImageMode
    End Function

#End Region

    ''' <summary>
    ''' Turns four style flags into a FontStyle by walking every one of the 16 on-and-off
    ''' combinations; the result is the same as OR-ing the chosen flags, so bold with strikeout only
    ''' reaches Bold Or Strikeout. FntTitle is the family name, and the Double size is narrowed to
    ''' Single for the Font constructor.
    ''' </summary>
    Public Shared Function GetFont(ByVal FntBold As Boolean, ByVal FntItalic As Boolean, ByVal FntUnderLine As Boolean, ByVal FntStrikeout As Boolean, ByVal FntTitle As String, ByVal FntSize As Double) As System.Drawing.Font
        If FntBold Then
            If FntItalic Then
                If FntUnderLine Then
                    If FntStrikeout Then
                        ' With all four flags set, every style bit is combined into the one font.
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline)
                    End If
                Else 'Not Underline
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                    End If
                End If
            Else ' Not Italic
                If FntUnderLine Then
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
                    End If
                Else 'Not Underline
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Strikeout)
                    Else
                        ' Bold alone, with the other three flags off, gives a plain bold font.
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Bold)
                    End If
                End If
            End If
        Else ' Not Bold
            If FntItalic Then
                If FntUnderLine Then
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline)
                    End If
                Else 'Not Underline
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Italic)
                    End If
                End If
            Else ' Not Italic
                If FntUnderLine Then
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Underline Or System.Drawing.FontStyle.Strikeout)
                    Else
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Underline)
                    End If
                Else 'Not Underline
                    If FntStrikeout Then
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single), System.Drawing.FontStyle.Strikeout)
                    Else
                        ' With no flag set, the two-argument constructor is used, which gives the
                        ' regular style.
                        Return New Drawing.Font(FntTitle, CType(FntSize, Single))
                    End If
                End If
            End If
        End If
    End Function
End Class
