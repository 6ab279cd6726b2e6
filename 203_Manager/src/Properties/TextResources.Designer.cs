namespace Manager.Properties
{
    using System;

    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), global::System.Diagnostics.DebuggerNonUserCodeAttribute(), global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    public class TextResources
    {

        private static global::System.Resources.ResourceManager resourceMan;

        private static System.Globalization.CultureInfo resourceCulture;

        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")]
        internal TextResources()
        {
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if ((object.ReferenceEquals(resourceMan, null)))
                {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("Manager.Properties.TextResources", typeof(TextResources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static System.Globalization.CultureInfo Culture
        {
            get
            {
                return resourceCulture;
            }
            set
            {
                resourceCulture = value;
            }
        }

        public static string Accept
        {
            get
            {
                return ResourceManager.GetString("Accept", resourceCulture);
            }
        }

        public static string Access
        {
            get
            {
                return ResourceManager.GetString("Access", resourceCulture);
            }
        }

        public static string AccessId
        {
            get
            {
                return ResourceManager.GetString("AccessId", resourceCulture);
            }
        }

        public static string AccessRestrictions
        {
            get
            {
                return ResourceManager.GetString("AccessRestrictions", resourceCulture);
            }
        }

        public static string AccessRestrictionsFields
        {
            get
            {
                return ResourceManager.GetString("AccessRestrictionsFields", resourceCulture);
            }
        }

        public static string Action
        {
            get
            {
                return ResourceManager.GetString("Action", resourceCulture);
            }
        }

        public static string Actions
        {
            get
            {
                return ResourceManager.GetString("Actions", resourceCulture);
            }
        }

        public static string ActivationCode
        {
            get
            {
                return ResourceManager.GetString("ActivationCode", resourceCulture);
            }
        }

        public static string ActiveSessions
        {
            get
            {
                return ResourceManager.GetString("ActiveSessions", resourceCulture);
            }
        }

        public static string Add
        {
            get
            {
                return ResourceManager.GetString("Add", resourceCulture);
            }
        }

        public static string AddA
        {
            get
            {
                return ResourceManager.GetString("AddA", resourceCulture);
            }
        }

        public static string AddActions
        {
            get
            {
                return ResourceManager.GetString("AddActions", resourceCulture);
            }
        }

        public static string AddElementToMenu
        {
            get
            {
                return ResourceManager.GetString("AddElementToMenu", resourceCulture);
            }
        }

        public static string AddEntities
        {
            get
            {
                return ResourceManager.GetString("AddEntities", resourceCulture);
            }
        }

        public static string AddEnumerators
        {
            get
            {
                return ResourceManager.GetString("AddEnumerators", resourceCulture);
            }
        }

        public static string AddExistingArea
        {
            get
            {
                return ResourceManager.GetString("AddExistingArea", resourceCulture);
            }
        }

        public static string AddExistingGroup
        {
            get
            {
                return ResourceManager.GetString("AddExistingGroup", resourceCulture);
            }
        }

        public static string AddExistingNode
        {
            get
            {
                return ResourceManager.GetString("AddExistingNode", resourceCulture);
            }
        }

        public static string AddNewArea
        {
            get
            {
                return ResourceManager.GetString("AddNewArea", resourceCulture);
            }
        }

        public static string AddNewElementToTheActiveList
        {
            get
            {
                return ResourceManager.GetString("AddNewElementToTheActiveList", resourceCulture);
            }
        }

        public static string AddNewGroup
        {
            get
            {
                return ResourceManager.GetString("AddNewGroup", resourceCulture);
            }
        }

        public static string AddNewMenu
        {
            get
            {
                return ResourceManager.GetString("AddNewMenu", resourceCulture);
            }
        }

        public static string AddNewNode
        {
            get
            {
                return ResourceManager.GetString("AddNewNode", resourceCulture);
            }
        }

        public static string AddProcessesAndTasks
        {
            get
            {
                return ResourceManager.GetString("AddProcessesAndTasks", resourceCulture);
            }
        }

        public static string AddPrograms
        {
            get
            {
                return ResourceManager.GetString("AddPrograms", resourceCulture);
            }
        }

        public static string AddProgramTo
        {
            get
            {
                return ResourceManager.GetString("AddProgramTo", resourceCulture);
            }
        }

        public static string AddReport
        {
            get
            {
                return ResourceManager.GetString("AddReport", resourceCulture);
            }
        }

        public static string AddReportTo
        {
            get
            {
                return ResourceManager.GetString("AddReportTo", resourceCulture);
            }
        }

        public static string AddSeperator
        {
            get
            {
                return ResourceManager.GetString("AddSeperator", resourceCulture);
            }
        }

        public static string AdvancedSearch
        {
            get
            {
                return ResourceManager.GetString("AdvancedSearch", resourceCulture);
            }
        }

        public static string AfterTask
        {
            get
            {
                return ResourceManager.GetString("AfterTask", resourceCulture);
            }
        }

        public static string AggregateFunction
        {
            get
            {
                return ResourceManager.GetString("AggregateFunction", resourceCulture);
            }
        }

        public static string Alert
        {
            get
            {
                return ResourceManager.GetString("Alert", resourceCulture);
            }
        }

        public static string AlertMessageType
        {
            get
            {
                return ResourceManager.GetString("AlertMessageType", resourceCulture);
            }
        }

        public static string Alerts
        {
            get
            {
                return ResourceManager.GetString("Alerts", resourceCulture);
            }
        }

        public static string AlertType
        {
            get
            {
                return ResourceManager.GetString("AlertType", resourceCulture);
            }
        }

        public static string Alias
        {
            get
            {
                return ResourceManager.GetString("Alias", resourceCulture);
            }
        }

        public static string All
        {
            get
            {
                return ResourceManager.GetString("All", resourceCulture);
            }
        }

        public static string All_Singular
        {
            get
            {
                return ResourceManager.GetString("All_Singular", resourceCulture);
            }
        }

        public static string AllColumns
        {
            get
            {
                return ResourceManager.GetString("AllColumns", resourceCulture);
            }
        }

        public static string Application
        {
            get
            {
                return ResourceManager.GetString("Application", resourceCulture);
            }
        }

        public static string ApplicationAccessConfiguration
        {
            get
            {
                return ResourceManager.GetString("ApplicationAccessConfiguration", resourceCulture);
            }
        }

        public static string ApplicationConfiguration
        {
            get
            {
                return ResourceManager.GetString("ApplicationConfiguration", resourceCulture);
            }
        }

        public static string ApplicationName
        {
            get
            {
                return ResourceManager.GetString("ApplicationName", resourceCulture);
            }
        }

        public static string Areas
        {
            get
            {
                return ResourceManager.GetString("Areas", resourceCulture);
            }
        }

        public static string Assemblies
        {
            get
            {
                return ResourceManager.GetString("Assemblies", resourceCulture);
            }
        }

        public static string Assembly
        {
            get
            {
                return ResourceManager.GetString("Assembly", resourceCulture);
            }
        }

        public static string AssemblyIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("AssemblyIsCompulsory", resourceCulture);
            }
        }

        public static string AssemblyLoadError
        {
            get
            {
                return ResourceManager.GetString("AssemblyLoadError", resourceCulture);
            }
        }

        public static string AssemblyName
        {
            get
            {
                return ResourceManager.GetString("AssemblyName", resourceCulture);
            }
        }

        public static string AssemblyNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("AssemblyNameIsCompulsory", resourceCulture);
            }
        }

        public static string AssemblyNotFound
        {
            get
            {
                return ResourceManager.GetString("AssemblyNotFound", resourceCulture);
            }
        }

        public static string AssociateTo
        {
            get
            {
                return ResourceManager.GetString("AssociateTo", resourceCulture);
            }
        }

        public static string Attributes
        {
            get
            {
                return ResourceManager.GetString("Attributes", resourceCulture);
            }
        }

        public static string Audit
        {
            get
            {
                return ResourceManager.GetString("Audit", resourceCulture);
            }
        }

        public static string Authentication
        {
            get
            {
                return ResourceManager.GetString("Authentication", resourceCulture);
            }
        }

        public static string AuthenticationMode
        {
            get
            {
                return ResourceManager.GetString("AuthenticationMode", resourceCulture);
            }
        }

        public static string AutoRefreshAdvanceSearch
        {
            get
            {
                return ResourceManager.GetString("AutoRefreshAdvanceSearch", resourceCulture);
            }
        }

        public static string BaseClass
        {
            get
            {
                return ResourceManager.GetString("BaseClass", resourceCulture);
            }
        }

        public static string BeforeTask
        {
            get
            {
                return ResourceManager.GetString("BeforeTask", resourceCulture);
            }
        }

        public static string Business
        {
            get
            {
                return ResourceManager.GetString("Business", resourceCulture);
            }
        }

        public static string BusinessHelperFailure
        {
            get
            {
                return ResourceManager.GetString("BusinessHelperFailure", resourceCulture);
            }
        }

        public static string BusinessRules
        {
            get
            {
                return ResourceManager.GetString("BusinessRules", resourceCulture);
            }
        }

        public static string Cancel
        {
            get
            {
                return ResourceManager.GetString("Cancel", resourceCulture);
            }
        }

        public static string CascadeDelete
        {
            get
            {
                return ResourceManager.GetString("CascadeDelete", resourceCulture);
            }
        }

        public static string ChangeType
        {
            get
            {
                return ResourceManager.GetString("ChangeType", resourceCulture);
            }
        }

        public static string Channel
        {
            get
            {
                return ResourceManager.GetString("Channel", resourceCulture);
            }
        }

        public static string Cif
        {
            get
            {
                return ResourceManager.GetString("Cif", resourceCulture);
            }
        }

        public static string Class
        {
            get
            {
                return ResourceManager.GetString("Class", resourceCulture);
            }
        }

        public static string Classes
        {
            get
            {
                return ResourceManager.GetString("Classes", resourceCulture);
            }
        }

        public static string ClassesFromAssembly
        {
            get
            {
                return ResourceManager.GetString("ClassesFromAssembly", resourceCulture);
            }
        }

        public static string ClassIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("ClassIsCompulsory", resourceCulture);
            }
        }

        public static string ClassName
        {
            get
            {
                return ResourceManager.GetString("ClassName", resourceCulture);
            }
        }

        public static string ClassNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("ClassNameIsCompulsory", resourceCulture);
            }
        }

        public static string ClassNotFound
        {
            get
            {
                return ResourceManager.GetString("ClassNotFound", resourceCulture);
            }
        }

        public static string ClearOverride
        {
            get
            {
                return ResourceManager.GetString("ClearOverride", resourceCulture);
            }
        }

        public static string ClearOverrideValues
        {
            get
            {
                return ResourceManager.GetString("ClearOverrideValues", resourceCulture);
            }
        }

        public static string Close
        {
            get
            {
                return ResourceManager.GetString("Close", resourceCulture);
            }
        }

        public static string ColumnLayout
        {
            get
            {
                return ResourceManager.GetString("ColumnLayout", resourceCulture);
            }
        }

        public static string Comment
        {
            get
            {
                return ResourceManager.GetString("Comment", resourceCulture);
            }
        }

        public static string Compare
        {
            get
            {
                return ResourceManager.GetString("Compare", resourceCulture);
            }
        }

        public static string ConnectionString
        {
            get
            {
                return ResourceManager.GetString("ConnectionString", resourceCulture);
            }
        }

        public static string ConnectionStringIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("ConnectionStringIsCompulsory", resourceCulture);
            }
        }

        public static string Continue
        {
            get
            {
                return ResourceManager.GetString("Continue", resourceCulture);
            }
        }

        public static string ContractDate
        {
            get
            {
                return ResourceManager.GetString("ContractDate", resourceCulture);
            }
        }

        public static string Copy
        {
            get
            {
                return ResourceManager.GetString("Copy", resourceCulture);
            }
        }

        public static string CorrectlyExported
        {
            get
            {
                return ResourceManager.GetString("CorrectlyExported", resourceCulture);
            }
        }

        public static string Database
        {
            get
            {
                return ResourceManager.GetString("Database", resourceCulture);
            }
        }

        public static string DatabaseIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("DatabaseIsCompulsory", resourceCulture);
            }
        }

        public static string Databases
        {
            get
            {
                return ResourceManager.GetString("Databases", resourceCulture);
            }
        }

        public static string Date
        {
            get
            {
                return ResourceManager.GetString("Date", resourceCulture);
            }
        }

        public static string DateTime
        {
            get
            {
                return ResourceManager.GetString("DateTime", resourceCulture);
            }
        }

        public static string DBAcessComponentDesc
        {
            get
            {
                return ResourceManager.GetString("DBAcessComponentDesc", resourceCulture);
            }
        }

        public static string Delete
        {
            get
            {
                return ResourceManager.GetString("Delete", resourceCulture);
            }
        }

        public static string DeletedClickSave
        {
            get
            {
                return ResourceManager.GetString("DeletedClickSave", resourceCulture);
            }
        }

        public static string DeleteElementsAssociatedToActiveList
        {
            get
            {
                return ResourceManager.GetString("DeleteElementsAssociatedToActiveList", resourceCulture);
            }
        }

        public static string DeleteMenu
        {
            get
            {
                return ResourceManager.GetString("DeleteMenu", resourceCulture);
            }
        }

        public static string DeleteProgram
        {
            get
            {
                return ResourceManager.GetString("DeleteProgram", resourceCulture);
            }
        }

        public static string DeleteReport
        {
            get
            {
                return ResourceManager.GetString("DeleteReport", resourceCulture);
            }
        }

        public static string DeleteSearchResult
        {
            get
            {
                return ResourceManager.GetString("DeleteSearchResult", resourceCulture);
            }
        }

        public static string DeleteSelectedElement
        {
            get
            {
                return ResourceManager.GetString("DeleteSelectedElement", resourceCulture);
            }
        }

        public static string Deletion
        {
            get
            {
                return ResourceManager.GetString("Deletion", resourceCulture);
            }
        }

        public static string DenyDelete
        {
            get
            {
                return ResourceManager.GetString("DenyDelete", resourceCulture);
            }
        }

        public static string DenyInsert
        {
            get
            {
                return ResourceManager.GetString("DenyInsert", resourceCulture);
            }
        }

        public static string DenyRead
        {
            get
            {
                return ResourceManager.GetString("DenyRead", resourceCulture);
            }
        }

        public static string DenyUpdate
        {
            get
            {
                return ResourceManager.GetString("DenyUpdate", resourceCulture);
            }
        }

        public static string Description
        {
            get
            {
                return ResourceManager.GetString("Description", resourceCulture);
            }
        }

        public static string DescriptionField
        {
            get
            {
                return ResourceManager.GetString("DescriptionField", resourceCulture);
            }
        }

        public static string DescriptionIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("DescriptionIsCompulsory", resourceCulture);
            }
        }

        public static string DesignText
        {
            get
            {
                return ResourceManager.GetString("DesignText", resourceCulture);
            }
        }

        public static string Destinations
        {
            get
            {
                return ResourceManager.GetString("Destinations", resourceCulture);
            }
        }

        public static string Details
        {
            get
            {
                return ResourceManager.GetString("Details", resourceCulture);
            }
        }

        public static string Disabled
        {
            get
            {
                return ResourceManager.GetString("Disabled", resourceCulture);
            }
        }

        public static string Display
        {
            get
            {
                return ResourceManager.GetString("Display", resourceCulture);
            }
        }

        public static string Domain
        {
            get
            {
                return ResourceManager.GetString("Domain", resourceCulture);
            }
        }

        public static string Edit
        {
            get
            {
                return ResourceManager.GetString("Edit", resourceCulture);
            }
        }

        public static string EditAction
        {
            get
            {
                return ResourceManager.GetString("EditAction", resourceCulture);
            }
        }

        public static string EditDatabase
        {
            get
            {
                return ResourceManager.GetString("EditDatabase", resourceCulture);
            }
        }

        public static string EditEntity
        {
            get
            {
                return ResourceManager.GetString("EditEntity", resourceCulture);
            }
        }

        public static string EditEnumerator
        {
            get
            {
                return ResourceManager.GetString("EditEnumerator", resourceCulture);
            }
        }

        public static string EditGeneralLayout
        {
            get
            {
                return ResourceManager.GetString("EditGeneralLayout", resourceCulture);
            }
        }

        public static string EditGroup
        {
            get
            {
                return ResourceManager.GetString("EditGroup", resourceCulture);
            }
        }

        public static string EditLanguage
        {
            get
            {
                return ResourceManager.GetString("EditLanguage", resourceCulture);
            }
        }

        public static string EditLayout
        {
            get
            {
                return ResourceManager.GetString("EditLayout", resourceCulture);
            }
        }

        public static string EditMachine
        {
            get
            {
                return ResourceManager.GetString("EditMachine", resourceCulture);
            }
        }

        public static string EditMenu
        {
            get
            {
                return ResourceManager.GetString("EditMenu", resourceCulture);
            }
        }

        public static string EditMessage
        {
            get
            {
                return ResourceManager.GetString("EditMessage", resourceCulture);
            }
        }

        public static string EditProcess
        {
            get
            {
                return ResourceManager.GetString("EditProcess", resourceCulture);
            }
        }

        public static string EditProgram
        {
            get
            {
                return ResourceManager.GetString("EditProgram", resourceCulture);
            }
        }

        public static string EditReport
        {
            get
            {
                return ResourceManager.GetString("EditReport", resourceCulture);
            }
        }

        public static string EditTask
        {
            get
            {
                return ResourceManager.GetString("EditTask", resourceCulture);
            }
        }

        public static string EditUser
        {
            get
            {
                return ResourceManager.GetString("EditUser", resourceCulture);
            }
        }

        public static string ElementDeletion
        {
            get
            {
                return ResourceManager.GetString("ElementDeletion", resourceCulture);
            }
        }

        public static string Elements
        {
            get
            {
                return ResourceManager.GetString("Elements", resourceCulture);
            }
        }

        public static string ElementsDeletedClickSave
        {
            get
            {
                return ResourceManager.GetString("ElementsDeletedClickSave", resourceCulture);
            }
        }

        public static string Email
        {
            get
            {
                return ResourceManager.GetString("Email", resourceCulture);
            }
        }

        public static string EmailDestinations
        {
            get
            {
                return ResourceManager.GetString("EmailDestinations", resourceCulture);
            }
        }

        public static string EmailException
        {
            get
            {
                return ResourceManager.GetString("EmailException", resourceCulture);
            }
        }

        public static string Emails
        {
            get
            {
                return ResourceManager.GetString("Emails", resourceCulture);
            }
        }

        public static string EmailServer
        {
            get
            {
                return ResourceManager.GetString("EmailServer", resourceCulture);
            }
        }

        public static string EmailServerPassword
        {
            get
            {
                return ResourceManager.GetString("EmailServerPassword", resourceCulture);
            }
        }

        public static string EmailServerPortNumber
        {
            get
            {
                return ResourceManager.GetString("EmailServerPortNumber", resourceCulture);
            }
        }

        public static string EmailServerSSL
        {
            get
            {
                return ResourceManager.GetString("EmailServerSSL", resourceCulture);
            }
        }

        public static string EmailServerUser
        {
            get
            {
                return ResourceManager.GetString("EmailServerUser", resourceCulture);
            }
        }

        public static string Enable
        {
            get
            {
                return ResourceManager.GetString("Enable", resourceCulture);
            }
        }

        public static string EnableDesigner
        {
            get
            {
                return ResourceManager.GetString("EnableDesigner", resourceCulture);
            }
        }

        public static string EnablePasswordChange
        {
            get
            {
                return ResourceManager.GetString("EnablePasswordChange", resourceCulture);
            }
        }

        public static string EnableProcessOverride
        {
            get
            {
                return ResourceManager.GetString("EnableProcessOverride", resourceCulture);
            }
        }

        public static string EncryptionMethodConfiguration
        {
            get
            {
                return ResourceManager.GetString("EncryptionMethodConfiguration", resourceCulture);
            }
        }

        public static string Enterprise
        {
            get
            {
                return ResourceManager.GetString("Enterprise", resourceCulture);
            }
        }

        public static string Enterprises
        {
            get
            {
                return ResourceManager.GetString("Enterprises", resourceCulture);
            }
        }

        public static string Entities
        {
            get
            {
                return ResourceManager.GetString("Entities", resourceCulture);
            }
        }

        public static string Entity
        {
            get
            {
                return ResourceManager.GetString("Entity", resourceCulture);
            }
        }

        public static string EntityAccessRegistry
        {
            get
            {
                return ResourceManager.GetString("EntityAccessRegistry", resourceCulture);
            }
        }

        public static string EntityIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("EntityIsCompulsory", resourceCulture);
            }
        }

        public static string Enumerators
        {
            get
            {
                return ResourceManager.GetString("Enumerators", resourceCulture);
            }
        }

        public static string EnumName
        {
            get
            {
                return ResourceManager.GetString("EnumName", resourceCulture);
            }
        }

        public static string EnumNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("EnumNameIsCompulsory", resourceCulture);
            }
        }

        public static string Error
        {
            get
            {
                return ResourceManager.GetString("Error", resourceCulture);
            }
        }

        public static string ErrorWhileReadingFile
        {
            get
            {
                return ResourceManager.GetString("ErrorWhileReadingFile", resourceCulture);
            }
        }

        public static string ExceptionViewer
        {
            get
            {
                return ResourceManager.GetString("ExceptionViewer", resourceCulture);
            }
        }

        public static string ExecuteSearch
        {
            get
            {
                return ResourceManager.GetString("ExecuteSearch", resourceCulture);
            }
        }

        public static string ExecutionAction
        {
            get
            {
                return ResourceManager.GetString("ExecutionAction", resourceCulture);
            }
        }

        public static string ExecutionActionIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("ExecutionActionIsCompulsory", resourceCulture);
            }
        }

        public static string ExecutionLoopCreatedTask
        {
            get
            {
                return ResourceManager.GetString("ExecutionLoopCreatedTask", resourceCulture);
            }
        }

        public static string ExecutionMode
        {
            get
            {
                return ResourceManager.GetString("ExecutionMode", resourceCulture);
            }
        }

        public static string ExecutionTime
        {
            get
            {
                return ResourceManager.GetString("ExecutionTime", resourceCulture);
            }
        }

        public static string ExistsAlready
        {
            get
            {
                return ResourceManager.GetString("ExistsAlready", resourceCulture);
            }
        }

        public static string Exit
        {
            get
            {
                return ResourceManager.GetString("Exit", resourceCulture);
            }
        }

        public static string ExitApp
        {
            get
            {
                return ResourceManager.GetString("ExitApp", resourceCulture);
            }
        }

        public static string ExpandToLoadDetails
        {
            get
            {
                return ResourceManager.GetString("ExpandToLoadDetails", resourceCulture);
            }
        }

        public static string LornezoAdministrationConsole
        {
            get
            {
                return ResourceManager.GetString("LornezoAdministrationConsole", resourceCulture);
            }
        }

        public static string ExpirationDate
        {
            get
            {
                return ResourceManager.GetString("ExpirationDate", resourceCulture);
            }
        }

        public static string ExpiryDate
        {
            get
            {
                return ResourceManager.GetString("ExpiryDate", resourceCulture);
            }
        }

        public static string ExportExtensibility
        {
            get
            {
                return ResourceManager.GetString("ExportExtensibility", resourceCulture);
            }
        }

        public static string ExportImport
        {
            get
            {
                return ResourceManager.GetString("ExportImport", resourceCulture);
            }
        }

        public static string Extensibility
        {
            get
            {
                return ResourceManager.GetString("Extensibility", resourceCulture);
            }
        }

        public static string ExtensibilityConfiguration
        {
            get
            {
                return ResourceManager.GetString("ExtensibilityConfiguration", resourceCulture);
            }
        }

        public static string ExtensibilityImportedCorrectly
        {
            get
            {
                return ResourceManager.GetString("ExtensibilityImportedCorrectly", resourceCulture);
            }
        }

        public static string ExtraData
        {
            get
            {
                return ResourceManager.GetString("ExtraData", resourceCulture);
            }
        }

        public static string FastDataConfiguration
        {
            get
            {
                return ResourceManager.GetString("FastDataConfiguration", resourceCulture);
            }
        }

        public static string FederatedSearch
        {
            get
            {
                return ResourceManager.GetString("FederatedSearch", resourceCulture);
            }
        }

        public static string Field
        {
            get
            {
                return ResourceManager.GetString("Field", resourceCulture);
            }
        }

        public static string FieldTranslation
        {
            get
            {
                return ResourceManager.GetString("FieldTranslation", resourceCulture);
            }
        }

        public static string File
        {
            get
            {
                return ResourceManager.GetString("File", resourceCulture);
            }
        }

        public static string Files
        {
            get
            {
                return ResourceManager.GetString("Files", resourceCulture);
            }
        }

        public static string Filter
        {
            get
            {
                return ResourceManager.GetString("Filter", resourceCulture);
            }
        }

        public static string FilterPanel
        {
            get
            {
                return ResourceManager.GetString("FilterPanel", resourceCulture);
            }
        }

        public static string Flow
        {
            get
            {
                return ResourceManager.GetString("Flow", resourceCulture);
            }
        }

        public static string FlowControlExceptionBehaviour
        {
            get
            {
                return ResourceManager.GetString("FlowControlExceptionBehaviour", resourceCulture);
            }
        }

        public static string FlowControlType
        {
            get
            {
                return ResourceManager.GetString("FlowControlType", resourceCulture);
            }
        }

        public static string FormSecurityConfiguration
        {
            get
            {
                return ResourceManager.GetString("FormSecurityConfiguration", resourceCulture);
            }
        }

        public static string FormTranslation
        {
            get
            {
                return ResourceManager.GetString("FormTranslation", resourceCulture);
            }
        }

        public static string FrozenColumns
        {
            get
            {
                return ResourceManager.GetString("FrozenColumns", resourceCulture);
            }
        }

        public static string GeneralLayout
        {
            get
            {
                return ResourceManager.GetString("GeneralLayout", resourceCulture);
            }
        }

        public static string Grid
        {
            get
            {
                return ResourceManager.GetString("Grid", resourceCulture);
            }
        }

        public static string GridIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("GridIsCompulsory", resourceCulture);
            }
        }

        public static string Group
        {
            get
            {
                return ResourceManager.GetString("Group", resourceCulture);
            }
        }

        public static string GroupByVisibility
        {
            get
            {
                return ResourceManager.GetString("GroupByVisibility", resourceCulture);
            }
        }

        public static string GroupIndex
        {
            get
            {
                return ResourceManager.GetString("GroupIndex", resourceCulture);
            }
        }

        public static string GroupMode
        {
            get
            {
                return ResourceManager.GetString("GroupMode", resourceCulture);
            }
        }

        public static string GroupName
        {
            get
            {
                return ResourceManager.GetString("GroupName", resourceCulture);
            }
        }

        public static string GroupOrder
        {
            get
            {
                return ResourceManager.GetString("GroupOrder", resourceCulture);
            }
        }

        public static string Groups
        {
            get
            {
                return ResourceManager.GetString("Groups", resourceCulture);
            }
        }

        public static string GroupTotals
        {
            get
            {
                return ResourceManager.GetString("GroupTotals", resourceCulture);
            }
        }

        public static string HorizontalFilterComponentDesc
        {
            get
            {
                return ResourceManager.GetString("HorizontalFilterComponentDesc", resourceCulture);
            }
        }

        public static string HostConfigurationRestartService
        {
            get
            {
                return ResourceManager.GetString("HostConfigurationRestartService", resourceCulture);
            }
        }

        public static string Icons
        {
            get
            {
                return ResourceManager.GetString("Icons", resourceCulture);
            }
        }

        public static string Id
        {
            get
            {
                return ResourceManager.GetString("Id", resourceCulture);
            }
        }

        public static string IdleTimeAutoCloseServerSession
        {
            get
            {
                return ResourceManager.GetString("IdleTimeAutoCloseServerSession", resourceCulture);
            }
        }

        public static string IdleTimeHideLornezoWindow
        {
            get
            {
                return ResourceManager.GetString("IdleTimeHideLornezoWindow", resourceCulture);
            }
        }

        public static string Image
        {
            get
            {
                return ResourceManager.GetString("Image", resourceCulture);
            }
        }

        public static string ImageMode
        {
            get
            {
                return ResourceManager.GetString("ImageMode", resourceCulture);
            }
        }

        public static string Images
        {
            get
            {
                return ResourceManager.GetString("Images", resourceCulture);
            }
        }

        public static string ImportExtensibility
        {
            get
            {
                return ResourceManager.GetString("ImportExtensibility", resourceCulture);
            }
        }

        public static string ImportProcess
        {
            get
            {
                return ResourceManager.GetString("ImportProcess", resourceCulture);
            }
        }

        public static string ImpossibleToAdd
        {
            get
            {
                return ResourceManager.GetString("ImpossibleToAdd", resourceCulture);
            }
        }

        public static string Inactive
        {
            get
            {
                return ResourceManager.GetString("Inactive", resourceCulture);
            }
        }

        public static string IncompatibleKeySateliteTable
        {
            get
            {
                return ResourceManager.GetString("IncompatibleKeySateliteTable", resourceCulture);
            }
        }

        public static string Information
        {
            get
            {
                return ResourceManager.GetString("Information", resourceCulture);
            }
        }

        public static string Inherited
        {
            get
            {
                return ResourceManager.GetString("Inherited", resourceCulture);
            }
        }

        public static string InputLicenseId
        {
            get
            {
                return ResourceManager.GetString("InputLicenseId", resourceCulture);
            }
        }

        public static string InsideOf
        {
            get
            {
                return ResourceManager.GetString("InsideOf", resourceCulture);
            }
        }

        public static string InstallLicence
        {
            get
            {
                return ResourceManager.GetString("InstallLicence", resourceCulture);
            }
        }

        public static string IsAdmin
        {
            get
            {
                return ResourceManager.GetString("IsAdmin", resourceCulture);
            }
        }

        public static string ItExists
        {
            get
            {
                return ResourceManager.GetString("ItExists", resourceCulture);
            }
        }

        public static string Key
        {
            get
            {
                return ResourceManager.GetString("Key", resourceCulture);
            }
        }

        public static string Language
        {
            get
            {
                return ResourceManager.GetString("Language", resourceCulture);
            }
        }

        public static string Languages
        {
            get
            {
                return ResourceManager.GetString("Languages", resourceCulture);
            }
        }

        public static string LastAccess
        {
            get
            {
                return ResourceManager.GetString("LastAccess", resourceCulture);
            }
        }

        public static string LastPwdChange
        {
            get
            {
                return ResourceManager.GetString("LastPwdChange", resourceCulture);
            }
        }

        public static string LastUpdateDateDictionary
        {
            get
            {
                return ResourceManager.GetString("LastUpdateDateDictionary", resourceCulture);
            }
        }

        public static string LayoutName
        {
            get
            {
                return ResourceManager.GetString("LayoutName", resourceCulture);
            }
        }

        public static string Licence
        {
            get
            {
                return ResourceManager.GetString("Licence", resourceCulture);
            }
        }

        public static string Licences
        {
            get
            {
                return ResourceManager.GetString("Licences", resourceCulture);
            }
        }

        public static string LicenseInstallationWarning
        {
            get
            {
                return ResourceManager.GetString("LicenseInstallationWarning", resourceCulture);
            }
        }

        public static string LicenseInstalled
        {
            get
            {
                return ResourceManager.GetString("LicenseInstalled", resourceCulture);
            }
        }

        public static string LicenseServerName
        {
            get
            {
                return ResourceManager.GetString("LicenseServerName", resourceCulture);
            }
        }

        public static string LinkField
        {
            get
            {
                return ResourceManager.GetString("LinkField", resourceCulture);
            }
        }

        public static string LoadBalancers
        {
            get
            {
                return ResourceManager.GetString("LoadBalancers", resourceCulture);
            }
        }

        public static string LoadError
        {
            get
            {
                return ResourceManager.GetString("LoadError", resourceCulture);
            }
        }

        public static string LocalFiles
        {
            get
            {
                return ResourceManager.GetString("LocalFiles", resourceCulture);
            }
        }

        public static string LocalLibraries
        {
            get
            {
                return ResourceManager.GetString("LocalLibraries", resourceCulture);
            }
        }

        public static string Location
        {
            get
            {
                return ResourceManager.GetString("Location", resourceCulture);
            }
        }

        public static string Locked
        {
            get
            {
                return ResourceManager.GetString("Locked", resourceCulture);
            }
        }

        public static string LogicOperator
        {
            get
            {
                return ResourceManager.GetString("LogicOperator", resourceCulture);
            }
        }

        public static string LoginAttempts
        {
            get
            {
                return ResourceManager.GetString("LoginAttempts", resourceCulture);
            }
        }

        public static string LoginDate
        {
            get
            {
                return ResourceManager.GetString("LoginDate", resourceCulture);
            }
        }

        public static string LoginTime
        {
            get
            {
                return ResourceManager.GetString("LoginTime", resourceCulture);
            }
        }

        public static string LogoutDate
        {
            get
            {
                return ResourceManager.GetString("LogoutDate", resourceCulture);
            }
        }

        public static string LogoutTime
        {
            get
            {
                return ResourceManager.GetString("LogoutTime", resourceCulture);
            }
        }

        public static string Machine
        {
            get
            {
                return ResourceManager.GetString("Machine", resourceCulture);
            }
        }

        public static string MachineNameExists
        {
            get
            {
                return ResourceManager.GetString("MachineNameExists", resourceCulture);
            }
        }

        public static string MachineNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("MachineNameIsCompulsory", resourceCulture);
            }
        }

        public static string Machines
        {
            get
            {
                return ResourceManager.GetString("Machines", resourceCulture);
            }
        }

        public static string ManualActivation
        {
            get
            {
                return ResourceManager.GetString("ManualActivation", resourceCulture);
            }
        }

        public static string MaxFailedAttemptsNumber
        {
            get
            {
                return ResourceManager.GetString("MaxFailedAttemptsNumber", resourceCulture);
            }
        }

        public static string Member
        {
            get
            {
                return ResourceManager.GetString("Member", resourceCulture);
            }
        }

        public static string MemberName
        {
            get
            {
                return ResourceManager.GetString("MemberName", resourceCulture);
            }
        }

        public static string MemberNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("MemberNameIsCompulsory", resourceCulture);
            }
        }

        public static string Menu
        {
            get
            {
                return ResourceManager.GetString("Menu", resourceCulture);
            }
        }

        public static string Menus
        {
            get
            {
                return ResourceManager.GetString("Menus", resourceCulture);
            }
        }

        public static string Message
        {
            get
            {
                return ResourceManager.GetString("Message", resourceCulture);
            }
        }

        public static string Messages
        {
            get
            {
                return ResourceManager.GetString("Messages", resourceCulture);
            }
        }

        public static string MessageText
        {
            get
            {
                return ResourceManager.GetString("MessageText", resourceCulture);
            }
        }

        public static string Method
        {
            get
            {
                return ResourceManager.GetString("Method", resourceCulture);
            }
        }

        public static string MethodName
        {
            get
            {
                return ResourceManager.GetString("MethodName", resourceCulture);
            }
        }

        public static string MethodNameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("MethodNameIsCompulsory", resourceCulture);
            }
        }

        public static string Modifier
        {
            get
            {
                return ResourceManager.GetString("Modifier", resourceCulture);
            }
        }

        public static string Modify
        {
            get
            {
                return ResourceManager.GetString("Modify", resourceCulture);
            }
        }

        public static string ModifyingThe
        {
            get
            {
                return ResourceManager.GetString("ModifyingThe", resourceCulture);
            }
        }

        public static string Name
        {
            get
            {
                return ResourceManager.GetString("Name", resourceCulture);
            }
        }

        public static string NameIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("NameIsCompulsory", resourceCulture);
            }
        }

        public static string New
        {
            get
            {
                return ResourceManager.GetString("New", resourceCulture);
            }
        }

        public static string NewAlert
        {
            get
            {
                return ResourceManager.GetString("NewAlert", resourceCulture);
            }
        }

        public static string NewArea
        {
            get
            {
                return ResourceManager.GetString("NewArea", resourceCulture);
            }
        }

        public static string NewElementName
        {
            get
            {
                return ResourceManager.GetString("NewElementName", resourceCulture);
            }
        }

        public static string NewGroup
        {
            get
            {
                return ResourceManager.GetString("NewGroup", resourceCulture);
            }
        }

        public static string NewInheritedArea
        {
            get
            {
                return ResourceManager.GetString("NewInheritedArea", resourceCulture);
            }
        }

        public static string NewInheritedGroup
        {
            get
            {
                return ResourceManager.GetString("NewInheritedGroup", resourceCulture);
            }
        }

        public static string NewInheritedMenu
        {
            get
            {
                return ResourceManager.GetString("NewInheritedMenu", resourceCulture);
            }
        }

        public static string NewInheritedNode
        {
            get
            {
                return ResourceManager.GetString("NewInheritedNode", resourceCulture);
            }
        }

        public static string NewLayout
        {
            get
            {
                return ResourceManager.GetString("NewLayout", resourceCulture);
            }
        }

        public static string NewMenu
        {
            get
            {
                return ResourceManager.GetString("NewMenu", resourceCulture);
            }
        }

        public static string NewNode
        {
            get
            {
                return ResourceManager.GetString("NewNode", resourceCulture);
            }
        }

        public static string NewValue
        {
            get
            {
                return ResourceManager.GetString("NewValue", resourceCulture);
            }
        }

        public static string No
        {
            get
            {
                return ResourceManager.GetString("No", resourceCulture);
            }
        }

        public static string Node
        {
            get
            {
                return ResourceManager.GetString("Node", resourceCulture);
            }
        }

        public static string Nodes
        {
            get
            {
                return ResourceManager.GetString("Nodes", resourceCulture);
            }
        }

        public static string NoMethodInSelectedAssemblyClass
        {
            get
            {
                return ResourceManager.GetString("NoMethodInSelectedAssemblyClass", resourceCulture);
            }
        }

        public static string NoOne
        {
            get
            {
                return ResourceManager.GetString("NoOne", resourceCulture);
            }
        }

        public static string NotErasableBecauseOfInherit
        {
            get
            {
                return ResourceManager.GetString("NotErasableBecauseOfInherit", resourceCulture);
            }
        }

        public static string Notice
        {
            get
            {
                return ResourceManager.GetString("Notice", resourceCulture);
            }
        }

        public static string Objects
        {
            get
            {
                return ResourceManager.GetString("Objects", resourceCulture);
            }
        }

        public static string OfMenu
        {
            get
            {
                return ResourceManager.GetString("OfMenu", resourceCulture);
            }
        }

        public static string OnlineActivation
        {
            get
            {
                return ResourceManager.GetString("OnlineActivation", resourceCulture);
            }
        }

        public static string Operator
        {
            get
            {
                return ResourceManager.GetString("Operator", resourceCulture);
            }
        }

        public static string Order
        {
            get
            {
                return ResourceManager.GetString("Order", resourceCulture);
            }
        }

        public static string Original
        {
            get
            {
                return ResourceManager.GetString("Original", resourceCulture);
            }
        }

        public static string Override
        {
            get
            {
                return ResourceManager.GetString("Override", resourceCulture);
            }
        }

        public static string Owner
        {
            get
            {
                return ResourceManager.GetString("Owner", resourceCulture);
            }
        }

        public static string Parameter
        {
            get
            {
                return ResourceManager.GetString("Parameter", resourceCulture);
            }
        }

        public static string PasswordExpirationDays
        {
            get
            {
                return ResourceManager.GetString("PasswordExpirationDays", resourceCulture);
            }
        }

        public static string PasswordHistoryCount
        {
            get
            {
                return ResourceManager.GetString("PasswordHistoryCount", resourceCulture);
            }
        }

        public static string PasswordIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("PasswordIsCompulsory", resourceCulture);
            }
        }

        public static string PasswordValidationConfiguration
        {
            get
            {
                return ResourceManager.GetString("PasswordValidationConfiguration", resourceCulture);
            }
        }

        public static string PasswordValidationRegEx
        {
            get
            {
                return ResourceManager.GetString("PasswordValidationRegEx", resourceCulture);
            }
        }

        public static string PendingDataToFill
        {
            get
            {
                return ResourceManager.GetString("PendingDataToFill", resourceCulture);
            }
        }

        public static string Port
        {
            get
            {
                return ResourceManager.GetString("Port", resourceCulture);
            }
        }

        public static string Position
        {
            get
            {
                return ResourceManager.GetString("Position", resourceCulture);
            }
        }

        public static string PreviewSelectStatement
        {
            get
            {
                return ResourceManager.GetString("PreviewSelectStatement", resourceCulture);
            }
        }

        public static string PreviewWindowFormalXSL
        {
            get
            {
                return ResourceManager.GetString("PreviewWindowFormalXSL", resourceCulture);
            }
        }

        public static string Printer
        {
            get
            {
                return ResourceManager.GetString("Printer", resourceCulture);
            }
        }

        public static string Process
        {
            get
            {
                return ResourceManager.GetString("Process", resourceCulture);
            }
        }

        public static string Processes
        {
            get
            {
                return ResourceManager.GetString("Processes", resourceCulture);
            }
        }

        public static string ProcessesAndTasks
        {
            get
            {
                return ResourceManager.GetString("ProcessesAndTasks", resourceCulture);
            }
        }

        public static string ProcessesFromAssembly
        {
            get
            {
                return ResourceManager.GetString("ProcessesFromAssembly", resourceCulture);
            }
        }

        public static string ProcessId
        {
            get
            {
                return ResourceManager.GetString("ProcessId", resourceCulture);
            }
        }

        public static string ProcessIdIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("ProcessIdIsCompulsory", resourceCulture);
            }
        }

        public static string ProcessIdMustBeUnique
        {
            get
            {
                return ResourceManager.GetString("ProcessIdMustBeUnique", resourceCulture);
            }
        }

        public static string Program
        {
            get
            {
                return ResourceManager.GetString("Program", resourceCulture);
            }
        }

        public static string ProgramList
        {
            get
            {
                return ResourceManager.GetString("ProgramList", resourceCulture);
            }
        }

        public static string Programs
        {
            get
            {
                return ResourceManager.GetString("Programs", resourceCulture);
            }
        }

        public static string ProgramsNotAllowedIn
        {
            get
            {
                return ResourceManager.GetString("ProgramsNotAllowedIn", resourceCulture);
            }
        }

        public static string ProgramsOf
        {
            get
            {
                return ResourceManager.GetString("ProgramsOf", resourceCulture);
            }
        }

        public static string Publish
        {
            get
            {
                return ResourceManager.GetString("Publish", resourceCulture);
            }
        }

        public static string RegisterAccess
        {
            get
            {
                return ResourceManager.GetString("RegisterAccess", resourceCulture);
            }
        }

        public static string RegistrationDate
        {
            get
            {
                return ResourceManager.GetString("RegistrationDate", resourceCulture);
            }
        }

        public static string RegistriesAccessed
        {
            get
            {
                return ResourceManager.GetString("RegistriesAccessed", resourceCulture);
            }
        }

        public static string Relations
        {
            get
            {
                return ResourceManager.GetString("Relations", resourceCulture);
            }
        }

        public static string RelativeTo
        {
            get
            {
                return ResourceManager.GetString("RelativeTo", resourceCulture);
            }
        }

        public static string ReloadMenus
        {
            get
            {
                return ResourceManager.GetString("ReloadMenus", resourceCulture);
            }
        }

        public static string ReportList
        {
            get
            {
                return ResourceManager.GetString("ReportList", resourceCulture);
            }
        }

        public static string Reports
        {
            get
            {
                return ResourceManager.GetString("Reports", resourceCulture);
            }
        }

        public static string ReportType
        {
            get
            {
                return ResourceManager.GetString("ReportType", resourceCulture);
            }
        }

        public static string ReportUseConfiguration
        {
            get
            {
                return ResourceManager.GetString("ReportUseConfiguration", resourceCulture);
            }
        }

        public static string ResetPassword
        {
            get
            {
                return ResourceManager.GetString("ResetPassword", resourceCulture);
            }
        }

        public static string ResetSelection
        {
            get
            {
                return ResourceManager.GetString("ResetSelection", resourceCulture);
            }
        }

        public static string ReturnType
        {
            get
            {
                return ResourceManager.GetString("ReturnType", resourceCulture);
            }
        }

        public static string RowTotal
        {
            get
            {
                return ResourceManager.GetString("RowTotal", resourceCulture);
            }
        }

        public static string RunningProcesses
        {
            get
            {
                return ResourceManager.GetString("RunningProcesses", resourceCulture);
            }
        }

        public static string SatelliteTables
        {
            get
            {
                return ResourceManager.GetString("SatelliteTables", resourceCulture);
            }
        }

        public static string Save
        {
            get
            {
                return ResourceManager.GetString("Save", resourceCulture);
            }
        }

        public static string SaveChanges
        {
            get
            {
                return ResourceManager.GetString("SaveChanges", resourceCulture);
            }
        }

        public static string SaveXMLFile
        {
            get
            {
                return ResourceManager.GetString("SaveXMLFile", resourceCulture);
            }
        }

        public static string Search
        {
            get
            {
                return ResourceManager.GetString("Search", resourceCulture);
            }
        }

        public static string SearchFilter
        {
            get
            {
                return ResourceManager.GetString("SearchFilter", resourceCulture);
            }
        }

        public static string SearchStatement
        {
            get
            {
                return ResourceManager.GetString("SearchStatement", resourceCulture);
            }
        }

        public static string Security
        {
            get
            {
                return ResourceManager.GetString("Security", resourceCulture);
            }
        }

        public static string SecurityMode
        {
            get
            {
                return ResourceManager.GetString("SecurityMode", resourceCulture);
            }
        }

        public static string Select
        {
            get
            {
                return ResourceManager.GetString("Select", resourceCulture);
            }
        }

        public static string SelectAfterTask
        {
            get
            {
                return ResourceManager.GetString("SelectAfterTask", resourceCulture);
            }
        }

        public static string SelectAssembly
        {
            get
            {
                return ResourceManager.GetString("SelectAssembly", resourceCulture);
            }
        }

        public static string SelectBeforeTask
        {
            get
            {
                return ResourceManager.GetString("SelectBeforeTask", resourceCulture);
            }
        }

        public static string SelectClass
        {
            get
            {
                return ResourceManager.GetString("SelectClass", resourceCulture);
            }
        }

        public static string SelectedElements
        {
            get
            {
                return ResourceManager.GetString("SelectedElements", resourceCulture);
            }
        }

        public static string SelectElement
        {
            get
            {
                return ResourceManager.GetString("SelectElement", resourceCulture);
            }
        }

        public static string SelectionCriteria
        {
            get
            {
                return ResourceManager.GetString("SelectionCriteria", resourceCulture);
            }
        }

        public static string SelectMethodToOverride
        {
            get
            {
                return ResourceManager.GetString("SelectMethodToOverride", resourceCulture);
            }
        }

        public static string SelectOverrideValues
        {
            get
            {
                return ResourceManager.GetString("SelectOverrideValues", resourceCulture);
            }
        }

        public static string SelectProcessToOverride
        {
            get
            {
                return ResourceManager.GetString("SelectProcessToOverride", resourceCulture);
            }
        }

        public static string SelectProgram
        {
            get
            {
                return ResourceManager.GetString("SelectProgram", resourceCulture);
            }
        }

        public static string SelectStatement
        {
            get
            {
                return ResourceManager.GetString("SelectStatement", resourceCulture);
            }
        }

        public static string SelectTaskInClass
        {
            get
            {
                return ResourceManager.GetString("SelectTaskInClass", resourceCulture);
            }
        }

        public static string SenderEmailAddressAlerts
        {
            get
            {
                return ResourceManager.GetString("SenderEmailAddressAlerts", resourceCulture);
            }
        }

        public static string Seperator
        {
            get
            {
                return ResourceManager.GetString("Seperator", resourceCulture);
            }
        }

        public static string SeriesNumber
        {
            get
            {
                return ResourceManager.GetString("SeriesNumber", resourceCulture);
            }
        }

        public static string Server
        {
            get
            {
                return ResourceManager.GetString("Server", resourceCulture);
            }
        }

        public static string ServerFiles
        {
            get
            {
                return ResourceManager.GetString("ServerFiles", resourceCulture);
            }
        }

        public static string ServerFilesUpdate
        {
            get
            {
                return ResourceManager.GetString("ServerFilesUpdate", resourceCulture);
            }
        }

        public static string ServerSessions
        {
            get
            {
                return ResourceManager.GetString("ServerSessions", resourceCulture);
            }
        }

        public static string SessionAccessRegistry
        {
            get
            {
                return ResourceManager.GetString("SessionAccessRegistry", resourceCulture);
            }
        }

        public static string SessionId
        {
            get
            {
                return ResourceManager.GetString("SessionId", resourceCulture);
            }
        }

        public static string SessionIdleTimeout
        {
            get
            {
                return ResourceManager.GetString("SessionIdleTimeout", resourceCulture);
            }
        }

        public static string SessionManagementAndInactiveWindow
        {
            get
            {
                return ResourceManager.GetString("SessionManagementAndInactiveWindow", resourceCulture);
            }
        }

        public static string ShowContextMenuInGrids
        {
            get
            {
                return ResourceManager.GetString("ShowContextMenuInGrids", resourceCulture);
            }
        }

        public static string ShowNotUsed
        {
            get
            {
                return ResourceManager.GetString("ShowNotUsed", resourceCulture);
            }
        }

        public static string ShowSmallMenuIcons
        {
            get
            {
                return ResourceManager.GetString("ShowSmallMenuIcons", resourceCulture);
            }
        }

        public static string Size
        {
            get
            {
                return ResourceManager.GetString("Size", resourceCulture);
            }
        }

        public static string Source
        {
            get
            {
                return ResourceManager.GetString("Source", resourceCulture);
            }
        }

        public static string Spanish
        {
            get
            {
                return ResourceManager.GetString("Spanish", resourceCulture);
            }
        }

        public static string Stack
        {
            get
            {
                return ResourceManager.GetString("Stack", resourceCulture);
            }
        }

        public static string StartActionComponentDesc
        {
            get
            {
                return ResourceManager.GetString("StartActionComponentDesc", resourceCulture);
            }
        }

        public static string StartProgram
        {
            get
            {
                return ResourceManager.GetString("StartProgram", resourceCulture);
            }
        }

        public static string StartTime
        {
            get
            {
                return ResourceManager.GetString("StartTime", resourceCulture);
            }
        }

        public static string Status
        {
            get
            {
                return ResourceManager.GetString("Status", resourceCulture);
            }
        }

        public static string StatusBarColor
        {
            get
            {
                return ResourceManager.GetString("StatusBarColor", resourceCulture);
            }
        }

        public static string StatusBarIcon
        {
            get
            {
                return ResourceManager.GetString("StatusBarIcon", resourceCulture);
            }
        }

        public static string SystemDatabaseUpdateError
        {
            get
            {
                return ResourceManager.GetString("SystemDatabaseUpdateError", resourceCulture);
            }
        }

        public static string Table
        {
            get
            {
                return ResourceManager.GetString("Table", resourceCulture);
            }
        }

        public static string Task
        {
            get
            {
                return ResourceManager.GetString("Task", resourceCulture);
            }
        }

        public static string Tasks
        {
            get
            {
                return ResourceManager.GetString("Tasks", resourceCulture);
            }
        }

        public static string Texts
        {
            get
            {
                return ResourceManager.GetString("Texts", resourceCulture);
            }
        }

        public static string Time
        {
            get
            {
                return ResourceManager.GetString("Time", resourceCulture);
            }
        }

        public static string TimeIntervalCheckTempAlertsMins
        {
            get
            {
                return ResourceManager.GetString("TimeIntervalCheckTempAlertsMins", resourceCulture);
            }
        }

        public static string Title
        {
            get
            {
                return ResourceManager.GetString("Title", resourceCulture);
            }
        }

        public static string TitleIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("TitleIsCompulsory", resourceCulture);
            }
        }

        public static string To
        {
            get
            {
                return ResourceManager.GetString("To", resourceCulture);
            }
        }

        public static string ToA
        {
            get
            {
                return ResourceManager.GetString("ToA", resourceCulture);
            }
        }

        public static string Translation
        {
            get
            {
                return ResourceManager.GetString("Translation", resourceCulture);
            }
        }

        public static string TranslationHasInvalidValue
        {
            get
            {
                return ResourceManager.GetString("TranslationHasInvalidValue", resourceCulture);
            }
        }

        public static string TrialExpirationDate
        {
            get
            {
                return ResourceManager.GetString("TrialExpirationDate", resourceCulture);
            }
        }

        public static string Trigger
        {
            get
            {
                return ResourceManager.GetString("Trigger", resourceCulture);
            }
        }

        public static string Type
        {
            get
            {
                return ResourceManager.GetString("Type", resourceCulture);
            }
        }

        public static string UnexpectedError
        {
            get
            {
                return ResourceManager.GetString("UnexpectedError", resourceCulture);
            }
        }

        public static string Update
        {
            get
            {
                return ResourceManager.GetString("Update", resourceCulture);
            }
        }

        public static string UpdateDate
        {
            get
            {
                return ResourceManager.GetString("UpdateDate", resourceCulture);
            }
        }

        public static string UpdateProcess
        {
            get
            {
                return ResourceManager.GetString("UpdateProcess", resourceCulture);
            }
        }

        public static string UpdateServer
        {
            get
            {
                return ResourceManager.GetString("UpdateServer", resourceCulture);
            }
        }

        public static string UpdateSystemDB
        {
            get
            {
                return ResourceManager.GetString("UpdateSystemDB", resourceCulture);
            }
        }

        public static string UpdateValuesDB
        {
            get
            {
                return ResourceManager.GetString("UpdateValuesDB", resourceCulture);
            }
        }

        public static string Url
        {
            get
            {
                return ResourceManager.GetString("Url", resourceCulture);
            }
        }

        public static string UsedIn
        {
            get
            {
                return ResourceManager.GetString("UsedIn", resourceCulture);
            }
        }

        public static string UseFastData
        {
            get
            {
                return ResourceManager.GetString("UseFastData", resourceCulture);
            }
        }

        public static string UseFedSearch
        {
            get
            {
                return ResourceManager.GetString("UseFedSearch", resourceCulture);
            }
        }

        public static string User
        {
            get
            {
                return ResourceManager.GetString("User", resourceCulture);
            }
        }

        public static string UseReportingServices
        {
            get
            {
                return ResourceManager.GetString("UseReportingServices", resourceCulture);
            }
        }

        public static string UserIsCompulsory
        {
            get
            {
                return ResourceManager.GetString("UserIsCompulsory", resourceCulture);
            }
        }

        public static string Users
        {
            get
            {
                return ResourceManager.GetString("Users", resourceCulture);
            }
        }

        public static string ValidationFailMessage
        {
            get
            {
                return ResourceManager.GetString("ValidationFailMessage", resourceCulture);
            }
        }

        public static string Value
        {
            get
            {
                return ResourceManager.GetString("Value", resourceCulture);
            }
        }

        public static string ValueAfter
        {
            get
            {
                return ResourceManager.GetString("ValueAfter", resourceCulture);
            }
        }

        public static string ValueBefore
        {
            get
            {
                return ResourceManager.GetString("ValueBefore", resourceCulture);
            }
        }

        public static string VersionUpdateFolders
        {
            get
            {
                return ResourceManager.GetString("VersionUpdateFolders", resourceCulture);
            }
        }

        public static string Visible
        {
            get
            {
                return ResourceManager.GetString("Visible", resourceCulture);
            }
        }

        public static string Width
        {
            get
            {
                return ResourceManager.GetString("Width", resourceCulture);
            }
        }

        public static string WindowTitle
        {
            get
            {
                return ResourceManager.GetString("WindowTitle", resourceCulture);
            }
        }

        public static string Yes
        {
            get
            {
                return ResourceManager.GetString("Yes", resourceCulture);
            }
        }
    }
}
