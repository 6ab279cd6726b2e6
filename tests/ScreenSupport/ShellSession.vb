''' <summary>
''' The Shell behind the licence check. ApplicationService.Login validates the licence first and
''' there is none here, so the session is opened by TestSession the way Login goes on after its
''' check, and put where ExpertisApp.Login and GetAndSetSetupInfo leave it (its private token,
''' licence info and session descriptor). From there on everything is the Shell's own start
''' (094 Main.Main): New Shell, ExpertisApp.MDIFrame, Main.InitializeShellForm, Show; programs are
''' opened from the seeded menu through ExpertisApp.OpenForm, as a click on their menu item does.
''' </summary>
Public NotInheritable Class ShellSession

    Private Shared mShell As Shell

    Public Shared ReadOnly Property Shell() As Shell
        Get
            Return mShell
        End Get
    End Property

    Public Shared Sub Open()
        ' As the README's start command does: Mono's VBCodeProvider, with which the templates, file
        ' models and configurator formulas are compiled at run time, runs "vbnc", the stand-in in
        ' stubs/vbnc when the PATH has none.
        Dim vbnc As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "stubs", "vbnc"))
        If IO.Directory.Exists(vbnc) AndAlso Not Environment.GetEnvironmentVariable("PATH").Contains(vbnc) Then
            Environment.SetEnvironmentVariable("PATH", vbnc & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End If
        Dim token As TokenInfo = TestSession.Open(TestSession.AdminUser, TestSession.AdminPassword, TestSession.EnterpriseId,
                                                  SystemInformation.ComputerName, "Expertis.Engine.UI.Shell")
        ' Where Login (s_Token) and GetAndSetSetupInfo (s_LicenseInfo: no SaaS, no development) put them.
        SetShared(GetType(ExpertisApp), "s_Token", token)
        SetShared(GetType(ExpertisApp), "s_LicenseInfo", New ClientLicenseInfo())
        ExpertisApp.SetContext()
        ' Login's GetSessionDescriptor(SessionInfo.User), GetDictionary and CheckBusinessVersion.
        Dim descriptor As SessionDescriptor = TestSession.GetDescriptor(SessionInfo.User)
        SetShared(GetType(ExpertisApp), "_SessionDescriptor", descriptor)
        SetShared(GetType(ExpertisApp), "s_InitialProgramID", descriptor.InitialProgramID)
        ExpertisApp.GetDictionary()
        ExpertisApp.CheckBusinessVersion()

        mShell = New Shell
        SetShared(GetType(Main), "mShell", mShell)
        ExpertisApp.MDIFrame = mShell
        Main.InitializeShellForm()
        mShell.Show()
        Application.DoEvents()
    End Sub

    Public Shared Sub Close()
        If mShell IsNot Nothing Then
            ' Closing the Shell closes its MDI children and logs the session out (Shell_Closed:
            ' ExpertisApp.CloseSession), so only the CallContext is left to empty.
            ' The Shell polls for alerts until the process ends; a session that ends before the
            ' tests do stops its polling first.
            Dim watcher As Timer = TryCast(mShell.GetType().GetField("m_AlertWatcher", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mShell), Timer)
            If watcher IsNot Nothing Then watcher.Stop()
            Using Responder()
                mShell.Close()
                mShell.Dispose()
                Application.DoEvents()
            End Using
            mShell = Nothing
            System.Runtime.Remoting.Messaging.CallContext.FreeNamedDataSlot(SessionInformation.SessionSlot)
        Else
            TestSession.Close()
        End If
        SetShared(GetType(Main), "mShell", Nothing)
        ExpertisApp.MDIFrame = Nothing
        SetShared(GetType(ExpertisApp), "_SessionDescriptor", Nothing)
        SetShared(GetType(ExpertisApp), "s_Token", Nothing)
    End Sub

    ''' <summary>The program of the user's menu with this alias, opened as its menu item opens it.</summary>
    Public Shared Function OpenProgram(ByVal [alias] As String) As Form
        Dim form As Form = ExpertisApp.OpenForm([alias])
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Closes the Shell's open programs.</summary>
    Public Shared Sub CloseForms()
        Using Responder()
            For Each child As Form In mShell.MdiChildren
                child.Close()
                child.Dispose()
            Next
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>
    ''' Answers No to the dialog a closing window shows (a screen left with changes asks whether to
    ''' keep them; an error left by a test that failed half-way is shown), so that no test waits on it.
    ''' </summary>
    Private Shared Function Responder() As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                   If f IsNot Nothing Then f.DialogResult = DialogResult.No
                               End Sub
        timer.Start()
        Return timer
    End Function

    Private Shared Sub SetShared(ByVal type As Type, ByVal name As String, ByVal value As Object)
        type.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, value)
    End Sub

End Class
