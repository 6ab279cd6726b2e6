// Stand-in for the CrystalDecisions.Shared namespace of the Crystal Reports runtime.
// Only the members this program calls; values that are set are kept, no report is rendered.
using System;
using System.Collections;
using System.Collections.Generic;

namespace CrystalDecisions.Shared
{
    public enum FieldValueType
    {
        Int8sField = 0, Int8uField = 1, Int16sField = 2, Int16uField = 3, Int32sField = 4, Int32uField = 5,
        NumberField = 6, CurrencyField = 7, BooleanField = 8, DateField = 9, TimeField = 10, StringField = 11,
        TransientMemoField = 12, PersistentMemoField = 13, BlobField = 14, DateTimeField = 15, BitmapField = 17,
        IconField = 18, PictureField = 19, OleField = 20, ChartField = 21, SameAsInputField = 250, UnknownField = 255
    }

    public enum SortDirection { DescendingOrder = 0, AscendingOrder = 1, OriginalOrder = 2, SpecifiedOrder = 3, TopNOrder = 4, BottomNOrder = 5 }

    public enum DiscreteOrRangeKind { DiscreteValue = 0, RangeValue = 1, DiscreteAndRangeValue = 2 }

    public enum ParameterValueKind { NumberParameter = 0, CurrencyParameter = 1, BooleanParameter = 2, DateParameter = 3, StringParameter = 4, DateTimeParameter = 5, TimeParameter = 6 }

    public enum ExportFormatType
    {
        NoFormat = 0, CrystalReport = 1, RichText = 2, WordForWindows = 3, Excel = 4, PortableDocFormat = 5,
        HTML32 = 6, HTML40 = 7, ExcelRecord = 8, Text = 9, CharacterSeparatedValues = 10, TabSeperatedText = 11,
        EditableRTF = 12, Xml = 13, RPTR = 14, ExcelWorkbook = 15
    }

    public enum ExportDestinationType { NoDestination = 0, DiskFile = 1, ExchangeFolder = 2, MicrosoftMail = 3 }

    public abstract class ParameterValue
    {
        public abstract bool IsRange { get; }
        public string Description { get; set; }
    }

    public class ParameterDiscreteValue : ParameterValue
    {
        public object Value { get; set; }
        public override bool IsRange { get { return false; } }
    }

    public class ParameterRangeValue : ParameterValue
    {
        public object StartValue { get; set; }
        public object EndValue { get; set; }
        public override bool IsRange { get { return true; } }
    }

    public class ParameterValues : List<ParameterValue>
    {
        public void AddValue(object value)
        {
            Add(new ParameterDiscreteValue { Value = value });
        }
        public void AddRange(object start, object end)
        {
            Add(new ParameterRangeValue { StartValue = start, EndValue = end });
        }
    }

    public class ParameterField
    {
        private ParameterValues m_currentValues = new ParameterValues();
        private ParameterValues m_defaultValues = new ParameterValues();

        public ParameterField() { }
        public ParameterField(string name, string reportName)
        {
            Name = name;
            ReportName = reportName;
        }

        public string Name { get; set; }
        public string ParameterFieldName { get { return Name; } set { Name = value; } }
        public string ReportName { get; set; }
        public string PromptText { get; set; }
        public ParameterValues CurrentValues
        {
            get { return m_currentValues; }
            set { m_currentValues = value ?? new ParameterValues(); }
        }
        public ParameterValues DefaultValues
        {
            get { return m_defaultValues; }
            set { m_defaultValues = value ?? new ParameterValues(); }
        }
        public bool HasCurrentValue { get { return m_currentValues.Count > 0; } }
        public DiscreteOrRangeKind DiscreteOrRangeKind { get; set; }
        public ParameterValueKind ParameterValueKind { get; set; }
        public bool EnableAllowMultipleValue { get; set; }
        public object MaximumValue { get; set; }
        public object MinimumValue { get; set; }
    }

    /// <summary>No report design is read, so a parameter asked for by name is created on first use.</summary>
    public class ParameterFields : List<ParameterField>
    {
        public ParameterField this[string name]
        {
            get { return this[name, null]; }
        }
        public ParameterField this[string name, string reportName]
        {
            get
            {
                var field = this.Find(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase)
                    && string.Equals(p.ReportName ?? string.Empty, reportName ?? string.Empty, StringComparison.OrdinalIgnoreCase));
                if (field == null)
                {
                    // With no design to say otherwise, the parameter takes discrete and range
                    // values, several of them.
                    field = new ParameterField(name, reportName);
                    field.DiscreteOrRangeKind = DiscreteOrRangeKind.DiscreteAndRangeValue;
                    field.EnableAllowMultipleValue = true;
                    Add(field);
                }
                return field;
            }
        }
    }

    [Serializable]
    public class NameValuePair2
    {
        public NameValuePair2() { }
        public NameValuePair2(object name, object value)
        {
            Name = name;
            Value = value;
        }
        public object Name { get; set; }
        public object Value { get; set; }
    }

    [Serializable]
    public class NameValuePairs2 : List<NameValuePair2>
    {
        public NameValuePair2 LookupNameValuePair(object name)
        {
            string key = Convert.ToString(name);
            return this.Find(nv => string.Equals(Convert.ToString(nv.Name), key, StringComparison.OrdinalIgnoreCase));
        }
        public void Set(object name, object value)
        {
            var nv = LookupNameValuePair(name);
            if (nv == null) Add(new NameValuePair2(name, value)); else nv.Value = value;
        }
    }

    public class DbConnectionAttributes
    {
        private NameValuePairs2 m_collection = new NameValuePairs2();
        public NameValuePairs2 Collection
        {
            get { return m_collection; }
            set { m_collection = value ?? new NameValuePairs2(); }
        }
    }

    public interface IConnectionInfo
    {
        DbConnectionAttributes Attributes { get; set; }
        NameValuePairs2 LogonProperties { get; set; }
        string ServerName { get; set; }
        string DatabaseName { get; set; }
        string UserID { get; set; }
        string Password { get; set; }
        bool IntegratedSecurity { get; set; }
    }

    public class ConnectionInfo : IConnectionInfo
    {
        private DbConnectionAttributes m_attributes = new DbConnectionAttributes();
        private NameValuePairs2 m_logonProperties = new NameValuePairs2();

        public DbConnectionAttributes Attributes
        {
            get { return m_attributes; }
            set { m_attributes = value ?? new DbConnectionAttributes(); }
        }
        public NameValuePairs2 LogonProperties
        {
            get { return m_logonProperties; }
            set { m_logonProperties = value ?? new NameValuePairs2(); }
        }
        public string ServerName { get; set; }
        public string DatabaseName { get; set; }
        public string UserID { get; set; }
        public string Password { get; set; }
        public bool IntegratedSecurity { get; set; }
    }

    public class ConnectionInfos : List<IConnectionInfo> { }

    public class TableLogOnInfo
    {
        private ConnectionInfo m_connectionInfo = new ConnectionInfo();
        public string TableName { get; set; }
        public string ReportName { get; set; }
        public ConnectionInfo ConnectionInfo
        {
            get { return m_connectionInfo; }
            set { m_connectionInfo = value ?? new ConnectionInfo(); }
        }
    }

    public abstract class ExportDestinationOptions { }

    public class DiskFileDestinationOptions : ExportDestinationOptions
    {
        public string DiskFileName { get; set; }
    }

    public abstract class ExportFormatOptions { }

    public class ExcelDataOnlyFormatOptions : ExportFormatOptions
    {
        public bool ExportObjectFormatting { get; set; }
        public bool ExportPageHeaderAndPageFooter { get; set; }
        public bool MaintainColumnAlignment { get; set; }
        public bool MaintainRelativeObjectPosition { get; set; }
        public bool UseWorksheetFunctionsForSummaries { get; set; }
    }

    public class HTMLFormatOptions : ExportFormatOptions
    {
        public string HTMLBaseFolderName { get; set; }
        public string HTMLFileName { get; set; }
        public bool HTMLEnableSeparatedPages { get; set; }
        public bool HTMLHasPageNavigator { get; set; }
    }

    public class ExportOptions
    {
        public ExportDestinationType ExportDestinationType { get; set; }
        public ExportFormatType ExportFormatType { get; set; }
        public object DestinationOptions { get; set; }
        public object FormatOptions { get; set; }
    }
}
