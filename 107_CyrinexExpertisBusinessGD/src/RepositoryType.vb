''' <summary>
''' Kinds of repository storage, each with a fixed numeric value.
''' </summary>
Public Enum RepositoryType
	FileSystem = 0
	Azure = 1
       SqlServer = 2
   End Enum
