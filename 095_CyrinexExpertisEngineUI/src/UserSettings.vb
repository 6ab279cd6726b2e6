' Persists a remember-me flag, a user name and an encrypted password in a custom configuration
' section of the executable's per-user roaming and local configuration. Every shared getter and
' setter opens the configuration afresh, so nothing is cached between calls. GetUserSettings adds
' and saves the section on first use, and falls back to an unsaved default instance when reading
' fails. Setters write only when the section is neither locked nor read-only.
Imports System.Configuration

Public Class UserSettings
	Inherits ConfigurationSection

	Private Const SectionName As String = "UserSettings"

	<ConfigurationProperty("RememberMe", DefaultValue:="true")> _
	Public Property RememberMe() As Boolean
		Get
			' Going through CStr lets both a stored Boolean and its text form, such as the default
			' "true", convert back to Boolean.
			Return CBool(CStr(Me("RememberMe")))
		End Get
		Set(ByVal value As Boolean)
			Me("RememberMe") = value
		End Set
	End Property

	<ConfigurationProperty("User", DefaultValue:="")> _
	Public Property User() As String
		Get
			Return CStr(Me("User"))
		End Get
		Set(ByVal value As String)
			Me("User") = value
		End Set
	End Property

	<ConfigurationProperty("Password", DefaultValue:="")> _
	Public Property Password() As String
		Get
			Return CStr(Me("Password"))
		End Get
		Set(ByVal value As String)
			Me("Password") = value
		End Set
	End Property

	Private Shared Sub CreateSection(ByVal objConfig As System.Configuration.Configuration)
		Try
			If objConfig.Sections(SectionName) Is Nothing Then
				Dim section As UserSettings = New UserSettings()
				' Lets the section be defined at the local user level, where this per-user
				' configuration is written.
				section.SectionInformation.AllowExeDefinition = ConfigurationAllowExeDefinition.MachineToLocalUser
				' Forces the section to be written even while every property still holds its
				' default.
				section.SectionInformation.ForceSave = True
				objConfig.Sections.Add(SectionName, section)
				' Full mode writes all properties, so the new section appears in the file with its
				' defaults.
				objConfig.Save(ConfigurationSaveMode.Full)
			End If
		Catch err As ConfigurationErrorsException
			Console.WriteLine(err.ToString())
		End Try
	End Sub

	Public Shared Function GetRememberMe() As Boolean
		Return GetUserSettings().RememberMe
	End Function

	Public Shared Sub SetRememberMe(ByVal rememberMe As Boolean)
		Dim objConfig As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
		Dim section As UserSettings = GetUserSettings(objConfig)
		section.RememberMe = rememberMe
		If Not section.ElementInformation.IsLocked And Not section.IsReadOnly() Then
			objConfig.Save()
		End If
	End Sub

	Public Shared Function GetUser() As String
		Return GetUserSettings().User
	End Function

	Public Shared Sub SetUser(ByVal user As String)
		Dim objConfig As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
		Dim section As UserSettings = GetUserSettings(objConfig)
		section.User = user
		If Not section.ElementInformation.IsLocked And Not section.IsReadOnly() Then
			objConfig.Save()
		End If
	End Sub

	Public Shared Function GetPassword() As String
		Try
			Dim td As New TripleDES
			' The stored value is passed through the TripleDES class; a failed decryption or any
			' other error yields an empty string.
			Return td.Decrypt(GetUserSettings().Password)
		Catch ex As Exception
			Return ""
		End Try
	End Function

	Public Shared Sub SetPassword(ByVal password As String)
		' Any error while encrypting or saving is caught here, so the caller gets no signal that
		' the password was not stored.
		Try
			Dim objConfig As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
			Dim section As UserSettings = GetUserSettings(objConfig)
			Dim td As New TripleDES
			section.Password = td.Encrypt(password)
			If Not section.ElementInformation.IsLocked And Not section.IsReadOnly() Then
				objConfig.Save()
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Shared Function GetUserSettings() As UserSettings
		Dim objConfig As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
		Return GetUserSettings(objConfig)
	End Function

	Private Shared Function GetUserSettings(ByVal config As System.Configuration.Configuration) As UserSettings
		Try
			' A section registered under this name with another type makes this cast throw, which
			' lands in the catch below.
			Dim section As UserSettings = CType(config.Sections(SectionName), UserSettings)
			If section Is Nothing Then
				CreateSection(config)
				Return CType(config.Sections(SectionName), UserSettings)
			End If
			Return section
		Catch ex As Exception
			' This instance is attached to no configuration, so reads return the defaults and a
			' setter's later save leaves the file unchanged.
			Return New UserSettings
		End Try
	End Function

End Class
