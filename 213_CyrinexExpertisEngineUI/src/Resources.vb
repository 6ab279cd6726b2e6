' Exposes a fixed set of icons, a splash image and a few product text values as public shared
' fields, so UI code can reference them without loading resources itself. On first access to any
' member, the shared initializers run in declaration order. A resource manager bound to this
' class's assembly is created first, then each icon field is filled by looking up one key and
' casting the result to Icon. The class, and the System.Drawing import it depends on, is compiled
' only when the PocketPC symbol is not defined, so builds that define it have no Resources type at
' all.
#If (Not PocketPC) Then
Imports System.Drawing
#End If
Imports System.Reflection
Imports System.Resources
#If (Not PocketPC) Then
Public Class Resources

  ''' <summary>
  ''' Must stay declared above every icon field, because shared initializers run top to bottom; a
  ''' field placed before it would call GetObject on Nothing and fail type initialization. The base
  ''' name selects the embedded resource set by its full manifest name. If no set with that name
  ''' exists in the assembly, the first lookup throws MissingManifestResourceException, which
  ''' callers see as TypeInitializationException.
  ''' </summary>
  Private Shared mResx As New System.Resources.ResourceManager("Cyrinex.Expertis.Engine.UI.Icons", GetType(Resources).Assembly)

  ''' <summary>
  ''' Each lookup happens once, using the current UI culture when the type is initialized, and every
  ''' caller then shares the same Icon instance, so disposing it anywhere affects all users. A key
  ''' not found in the set makes GetObject return Nothing, which CType passes through, leaving the
  ''' field Nothing. A value that is not an Icon throws InvalidCastException and leaves the whole
  ''' class unusable.
  ''' </summary>
  Public Shared AddIcon As Icon = CType(mResx.GetObject("Add"), Icon)
  Public Shared AdvSearchIcon As Icon = CType(mResx.GetObject("AdvSearch"), Icon)
  Public Shared CancelIcon As Icon = CType(mResx.GetObject("Cancel"), Icon)
  Public Shared CardsIcon As Icon = CType(mResx.GetObject("Cards"), Icon)
  Public Shared CheckIcon As Icon = CType(mResx.GetObject("Check"), Icon)
  Public Shared Check2Icon As Icon = CType(mResx.GetObject("Check2"), Icon)
  Public Shared CheckAllIcon As Icon = CType(mResx.GetObject("CheckAll"), Icon)
  Public Shared ChecksIcon As Icon = CType(mResx.GetObject("Checks"), Icon)
  Public Shared ClearIcon As Icon = CType(mResx.GetObject("Clear"), Icon)
  Public Shared ColumnsIcon As Icon = CType(mResx.GetObject("Columns"), Icon)
  Public Shared CopyIcon As Icon = CType(mResx.GetObject("Copy"), Icon)
  Public Shared CountersListIcon As Icon = CType(mResx.GetObject("CountersList"), Icon)
  Public Shared DefaultDesignIcon As Icon = CType(mResx.GetObject("DefaultDesign"), Icon)
  Public Shared DeleteIcon As Icon = CType(mResx.GetObject("Delete"), Icon)
  Public Shared DesignIcon As Icon = CType(mResx.GetObject("Design"), Icon)
  Public Shared GeneralDesignIcon As Icon = CType(mResx.GetObject("GeneralDesign"), Icon)
  Public Shared EraseIcon As Icon = CType(mResx.GetObject("Erase"), Icon)
  Public Shared ExchangeIcon As Icon = CType(mResx.GetObject("Exchange"), Icon)
  Public Shared ExpertisIcon As Icon = CType(mResx.GetObject("Expertis"), Icon)
  Public Shared ExpertisRelieveIcon As Icon = CType(mResx.GetObject("ExpertisRelieve"), Icon)
  Public Shared ManagerIcon As Icon = CType(mResx.GetObject("Manager"), Icon)
  Public Shared ExportIcon As Icon = CType(mResx.GetObject("Export"), Icon)
  Public Shared Export2Icon As Icon = CType(mResx.GetObject("Export2"), Icon)
  Public Shared FilterIcon As Icon = CType(mResx.GetObject("Filter"), Icon)
  Public Shared Filter2Icon As Icon = CType(mResx.GetObject("Filter2"), Icon)
  Public Shared FilterNewIcon As Icon = CType(mResx.GetObject("FilterNew"), Icon)
  Public Shared FilterRowIcon As Icon = CType(mResx.GetObject("FilterRow"), Icon)
  Public Shared FilterSelectionIcon As Icon = CType(mResx.GetObject("FilterSelection"), Icon)
  Public Shared FixFieldIcon As Icon = CType(mResx.GetObject("FixField"), Icon)
  Public Shared FontIcon As Icon = CType(mResx.GetObject("Font"), Icon)
  Public Shared FrozenIcon As Icon = CType(mResx.GetObject("Frozen"), Icon)
  Public Shared GlobalDesignIcon As Icon = CType(mResx.GetObject("GlobalDesign"), Icon)
  Public Shared GoAllDownIcon As Icon = CType(mResx.GetObject("GoAllDown"), Icon)
  Public Shared GoAllLeftIcon As Icon = CType(mResx.GetObject("GoAllLeft"), Icon)
  Public Shared GoAllRightIcon As Icon = CType(mResx.GetObject("GoAllRight"), Icon)
  Public Shared GoAllUpIcon As Icon = CType(mResx.GetObject("GoAllUp"), Icon)
  Public Shared GoDownIcon As Icon = CType(mResx.GetObject("GoDown"), Icon)
  Public Shared GoFirstIcon As Icon = CType(mResx.GetObject("GoFirst"), Icon)
  Public Shared GoLastIcon As Icon = CType(mResx.GetObject("GoLast"), Icon)
  Public Shared GoLeftIcon As Icon = CType(mResx.GetObject("GoLeft"), Icon)
  Public Shared GoNewIcon As Icon = CType(mResx.GetObject("GoNew"), Icon)
  Public Shared GoNextIcon As Icon = CType(mResx.GetObject("GoNext"), Icon)
  Public Shared GoPreviousIcon As Icon = CType(mResx.GetObject("GoPrevious"), Icon)
  Public Shared GoRightIcon As Icon = CType(mResx.GetObject("GoRight"), Icon)
  Public Shared GoUpIcon As Icon = CType(mResx.GetObject("GoUp"), Icon)
  Public Shared GroupIcon As Icon = CType(mResx.GetObject("Group"), Icon)
  Public Shared HideFieldIcon As Icon = CType(mResx.GetObject("HideField"), Icon)
  Public Shared HideSelectionIcon As Icon = CType(mResx.GetObject("HideSelection"), Icon)
  Public Shared HideSelection2Icon As Icon = CType(mResx.GetObject("HideSelection2"), Icon)
  Public Shared OnTopIcon As Icon = CType(mResx.GetObject("OnTop"), Icon)
  Public Shared PasteIcon As Icon = CType(mResx.GetObject("Paste"), Icon)
  Public Shared PlayIcon As Icon = CType(mResx.GetObject("Play"), Icon)
  Public Shared PrintIcon As Icon = CType(mResx.GetObject("Print"), Icon)
  Public Shared Print2Icon As Icon = CType(mResx.GetObject("Print2"), Icon)
  Public Shared PropertiesIcon As Icon = CType(mResx.GetObject("Properties"), Icon)
  Public Shared RedoIcon As Icon = CType(mResx.GetObject("Redo"), Icon)
  Public Shared RefreshIcon As Icon = CType(mResx.GetObject("Refresh"), Icon)
  Public Shared Refresh2Icon As Icon = CType(mResx.GetObject("Refresh2"), Icon)
  Public Shared ReplaceIcon As Icon = CType(mResx.GetObject("Replace"), Icon)
  Public Shared RoleIcon As Icon = CType(mResx.GetObject("Role"), Icon)
  Public Shared SaveIcon As Icon = CType(mResx.GetObject("Save"), Icon)
  Public Shared SaveAsIcon As Icon = CType(mResx.GetObject("SaveAs"), Icon)
  Public Shared SaveAs2Icon As Icon = CType(mResx.GetObject("SaveAs2"), Icon)
  Public Shared SaveFilterIcon As Icon = CType(mResx.GetObject("SaveFilter"), Icon)
  Public Shared ShowAllCheckedIcon As Icon = CType(mResx.GetObject("ShowAllChecked"), Icon)
  Public Shared ShowButtonBarIcon As Icon = CType(mResx.GetObject("ShowButtonBar"), Icon)
  Public Shared ShowSelectionIcon As Icon = CType(mResx.GetObject("ShowSelection"), Icon)
  Public Shared SourceIcon As Icon = CType(mResx.GetObject("Source"), Icon)
  Public Shared StopIcon As Icon = CType(mResx.GetObject("Stop"), Icon)
  ''' <summary>
  ''' These four keys use lower-case underscore names, unlike the rest. The field names do not
  ''' mirror the keys, so a renamed resource must be changed in the string, not the field.
  ''' </summary>
  Public Shared TableSqlAddIcon As Icon = CType(mResx.GetObject("table_sql_add"), Icon)
  Public Shared TableSqlCheckIcon As Icon = CType(mResx.GetObject("table_sql_check"), Icon)
  Public Shared TableSqlSelectIcon As Icon = CType(mResx.GetObject("table_sql_select"), Icon)
  Public Shared TableSqlRunIcon As Icon = CType(mResx.GetObject("table_sql_run"), Icon)
  Public Shared OpenItemIcon As Icon = CType(mResx.GetObject("OpenItem"), Icon)
  Public Shared TotalRowIcon As Icon = CType(mResx.GetObject("TotalRow"), Icon)
  ''' <summary>
  ''' Key lookups are case-sensitive, so this string must match the resource name exactly, including
  ''' the lower-case c that differs from the field name.
  ''' </summary>
  Public Shared UnCheckAllIcon As Icon = CType(mResx.GetObject("UncheckAll"), Icon)
  ''' <summary>
  ''' From here through FilterPanelVisible the fields drop the Icon suffix, though they hold Icons
  ''' loaded the same way.
  ''' </summary>
  Public Shared Underlined As Icon = CType(mResx.GetObject("Underlined"), Icon)
  Public Shared Enterpirse As Icon = CType(mResx.GetObject("Enterpirse"), Icon)
  Public Shared License As Icon = CType(mResx.GetObject("License"), Icon)
  Public Shared WindowsAutentic As Icon = CType(mResx.GetObject("WindowsAutentic"), Icon)
  Public Shared ExpertisAutentic As Icon = CType(mResx.GetObject("ExpertisAutentic"), Icon)
  Public Shared FilterPanelHidden As Icon = CType(mResx.GetObject("FilterPanelHidden"), Icon)
  Public Shared FilterPanelVisible As Icon = CType(mResx.GetObject("FilterPanelVisible"), Icon)
  Public Shared JobIcon As Icon = CType(mResx.GetObject("Job"), Icon)
  ''' <summary>
  ''' The field name is plural while the key is FilterSaved; callers use the field, and the resource
  ''' set uses the key.
  ''' </summary>
  Public Shared FiltersSavedIcon As Icon = CType(mResx.GetObject("FilterSaved"), Icon)
  Public Shared HostIcon As Icon = CType(mResx.GetObject("Host"), Icon)
  Public Shared HostNoConnectedIcon As Icon = CType(mResx.GetObject("HostNoConnected"), Icon)
  Public Shared DateRangeIcon As Icon = CType(mResx.GetObject("DateRange"), Icon)
  ''' <summary>
  ''' ActionInfoIcon reads the Action key and ActionIcon reads Action2, so these two fields do not
  ''' follow the key names one to one.
  ''' </summary>
  Public Shared ActionInfoIcon As Icon = CType(mResx.GetObject("Action"), Icon)
  Public Shared ActionIcon As Icon = CType(mResx.GetObject("Action2"), Icon)
  Public Shared LastUsedRecordIcon As Icon = CType(mResx.GetObject("LastUsed"), Icon)
  Public Shared ExportToExcelIcon As Icon = CType(mResx.GetObject("ExportToExcel"), Icon)
  Public Shared ExportToExcelFormatIcon As Icon = CType(mResx.GetObject("ExportToExcelFormat"), Icon)
  Public Shared FieldIcon As Icon = CType(mResx.GetObject("Field"), Icon)
  Public Shared FieldRestrictionIcon As Icon = CType(mResx.GetObject("FieldRestriction"), Icon)
  Public Shared ForeignKeyIcon As Icon = CType(mResx.GetObject("ForeignKey"), Icon)

  ''' <summary>
  ''' Comes from the project's My.Resources accessor, which is a separate resource set from mResx,
  ''' and is typed as Image rather than Icon. Like the icons, it is read once when the class
  ''' initializes and then shared.
  ''' </summary>
  Public Shared SplashImage As Image = My.Resources.SplashImage
  ''' <summary>
  ''' The product texts are plain shared strings rather than resource entries, so they do not vary
  ''' by culture and changing them needs a rebuild. They are also writable fields, so code that
  ''' assigns one changes the value for every later reader.
  ''' </summary>
  Public Shared ProductName As String = "Expertis 5 R2"
  Public Shared ProductLongName As String = "Expertis 5 R2 ERP"
  ''' <summary>
  ''' Kept as a string, not a Version, so any comparison or parsing is left to the caller.
  ''' </summary>
  Public Shared ProductVersion As String = "5.5.0.0"
  ''' <summary>
  ''' Holds only a folder name, not a path; combining it with a base directory is up to whoever
  ''' reads it.
  ''' </summary>
  Public Shared ProductFolderName As String = "Cyrinex"
End Class
#End If
